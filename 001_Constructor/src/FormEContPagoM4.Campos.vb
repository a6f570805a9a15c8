' Drives a screen where the user picks one or two accounts, a tax ID and a sub-classification,
' then prints an account analysis report or loads a movement's header and detail lines. Modal
' pickers exchange values through shared module variables: the caller clears VELTEVIK_varstr1 and
' VELTEVIK_varstr2, sets VELTEVIK_AccionActual to "Seleccionar", shows the picker and reads the
' results back after it closes. Each lookup opens the shared Conn with Abre_Coneccion(False), runs
' one stored procedure, copies the first row into text boxes and calls Cierra_Coneccion. The
' account lookups and the sub-classification picker share the field widctacont, so an account must
' be resolved before the classifier button is useful. Llena_Campos loads the header and then calls
' Llena_Detalle, which uses KeyBuscar to position the detail grid.
Imports Constructor.ModuloConstructor
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data
Partial Public Class FormEContPagoM4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the report file from the folio check box and the country, loads it from
    ''' VELTEVIK_RutaInformes, points every table at the configured server and database, fills the
    ''' parameters from the form and shows the report modally in FormInformes. For example, with
    ''' folio checked and country "Mexico" it loads "\Inf_AnalisisCuenta1_MX.rpt".
    ''' </summary>
    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImprimir.Click
        Dim myReporte As New ReportDocument
        Dim Nombre_Reporte As String
        Dim Forma As New FormInformes

        If CheckBoxFolio.Checked = False Then
            ' "Peru" and "Perú" both select the PE report, and any country not listed selects the
            ' file without a country suffix.
            Select Case VELTEVIK_Pais
                Case "Peru", "Perú"
                    Nombre_Reporte = "\Inf_AnalisisCuenta_PE.rpt"
                Case "Mexico"
                    Nombre_Reporte = "\Inf_AnalisisCuenta_MX.rpt"
                Case Else
                    Nombre_Reporte = "\Inf_AnalisisCuenta.rpt"
            End Select

        Else
            ' With folio checked, the file names use the same country split but have "1" before
            ' the suffix.
            Select Case VELTEVIK_Pais
                Case "Peru", "Perú"
                    Nombre_Reporte = "\Inf_AnalisisCuenta1_PE.rpt"
                Case "Mexico"
                    Nombre_Reporte = "\Inf_AnalisisCuenta1_MX.rpt"
                Case Else
                    Nombre_Reporte = "\Inf_AnalisisCuenta1.rpt"
            End Select

        End If

        ' Each report name starts with a backslash, so VELTEVIK_RutaInformes is joined to it
        ' directly and needs no trailing separator. If the file cannot be loaded, Load throws and
        ' nothing below runs.
        myReporte.Load(VELTEVIK_RutaInformes & Nombre_Reporte)
        ' The report-level logon and the per-table logon in the loop below use the same four
        ' connection values.
        myReporte.SetDatabaseLogon(VELTEVIK_Conn_usuario, VELTEVIK_Conn_clave, VELTEVIK_Conn_ftp, VELTEVIK_Conn_bdatos)
        ' A single ConnectionInfo is created here and reused for every table. Each pass assigns
        ' the same four values to it again.
        Dim Coneccion As New ConnectionInfo

        ' Each table's logon is set separately, and its Location is requalified as
        ' database.dbo.table. A report designed against another database therefore reads from
        ' VELTEVIK_Conn_bdatos; for example, table Movto becomes VELTEVIK_Conn_bdatos + ".dbo.Movto".
        For Each Tabla As CrystalDecisions.CrystalReports.Engine.Table In myReporte.Database.Tables
            Dim InfoTabla As TableLogOnInfo
            Coneccion.ServerName = VELTEVIK_Conn_ftp
            Coneccion.DatabaseName = VELTEVIK_Conn_bdatos
            Coneccion.UserID = VELTEVIK_Conn_usuario
            Coneccion.Password = VELTEVIK_Conn_clave
            InfoTabla = Tabla.LogOnInfo
            InfoTabla.ConnectionInfo = Coneccion
            Tabla.ApplyLogOnInfo(InfoTabla)
            Tabla.LogOnInfo.ConnectionInfo.Password = VELTEVIK_Conn_clave
            Tabla.Location = VELTEVIK_Conn_bdatos + ".dbo." + Tabla.Name
        Next


        ' These names must match the report's parameter fields exactly. The year comes from
        ' VELTEVIK_Fecha, not from the date pickers. Val turns an empty or non-numeric month into 0,
        ' and @NroDoc is always 0 from this screen.
        myReporte.SetParameterValue("@Cliente", VELTEVIK_Cliente)
        myReporte.SetParameterValue("@Empresa", VELTEVIK_Empresa)
        myReporte.SetParameterValue("@Ano", Year(VELTEVIK_Fecha))
        myReporte.SetParameterValue("@Cuenta", txtCuenta.Text.Trim)
        myReporte.SetParameterValue("@Tipo", ComboTipo.Text.Trim)
        myReporte.SetParameterValue("@Clasificador", TxtClasificador.Text.Trim)
        myReporte.SetParameterValue("@Rut", TxtRut.Text.Trim)
        myReporte.SetParameterValue("@Orden", ComboOrden.Text.Trim)
        myReporte.SetParameterValue("@Mes", Val(TxtMes.Text.Trim))
        myReporte.SetParameterValue("@Cuenta1", txtCuenta1.Text.Trim)
        myReporte.SetParameterValue("@FechaInicio", DTPFechaInicio.Value)
        myReporte.SetParameterValue("@FechaFin", DTPFechaFin.Value)
        myReporte.SetParameterValue("@CResultado", txtCResultado.Text.Trim)
        myReporte.SetParameterValue("@NroDoc", 0)
        ' ShowDialog blocks until the viewer closes, so the viewer form and the report are
        ' disposed only afterward. Disposing the report earlier would leave the viewer without its
        ' source.
        Forma.CrystalReportViewer1.ReportSource = myReporte
        Forma.ShowDialog()
        Forma.Dispose()
        myReporte.Close()
        myReporte.Dispose()

    End Sub

    ''' <summary>
    ''' Opens the chart-of-accounts picker and copies back the code and name. Carga_Cuenta then
    ''' reads the account again by code, so the name and widctacont come from the database. If the
    ''' picker returns an empty code, the box becomes empty and Carga_Cuenta skips its query, which
    ''' leaves widctacont unchanged.
    ''' </summary>
    Private Sub ButtonAyudaCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuenta.Click
        Dim M_Cta As New FormEPlanCuenta
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"

        M_Cta.ShowDialog()
        txtCuenta.Text = VELTEVIK_varstr1
        txtNombreCuenta.Text = VELTEVIK_varstr2

        Carga_Cuenta()
    End Sub

    ''' <summary>
    ''' Looks up the code in txtCuenta for the client, the company and the year of VELTEVIK_Fecha. A
    ''' found row fills the name and widctacont. When no row is found, the name is blanked and
    ''' widctacont is set to 0. An empty code skips the query and leaves both values as they were.
    ''' </summary>
    Private Sub Carga_Cuenta()
        If txtCuenta.Text <> "" Then
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand
            cmd.CommandText = "exec TORVEREX_mplancuenta_editar @Cliente, @Empresa, @Ano, @Cuenta"
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            cmd.Parameters.AddWithValue("@Cuenta", txtCuenta.Text)
            cmd.Connection = Conn
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            If reader.Read Then
                txtNombreCuenta.Text = IIf(IsDBNull(reader("Nombre")), "", reader("Nombre"))
                ' widctacont becomes VELTEVIK_LlaveActual for the sub-classification picker, so it has
                ' to be refreshed every time the account code changes.
                widctacont = IIf(IsDBNull(reader("idctacont")), "", reader("idctacont"))
            Else
                txtNombreCuenta.Text = ""
                widctacont = 0
            End If
            reader.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Does the same lookup for the second account and writes the name to txtNombreCuenta1. It also
    ''' assigns widctacont, so whichever of the two lookups ran last decides the key given to the
    ''' sub-classification picker.
    ''' </summary>
    Private Sub Carga_Cuenta1()
        If txtCuenta1.Text <> "" Then
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand
            cmd.CommandText = "exec TORVEREX_mplancuenta_editar @Cliente, @Empresa, @Ano, @Cuenta"
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            cmd.Parameters.AddWithValue("@Cuenta", txtCuenta1.Text)
            cmd.Connection = Conn
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            If reader.Read Then
                txtNombreCuenta1.Text = IIf(IsDBNull(reader("Nombre")), "", reader("Nombre"))
                widctacont = IIf(IsDBNull(reader("idctacont")), "", reader("idctacont"))
            Else
                txtNombreCuenta1.Text = ""
                widctacont = 0
            End If
            reader.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Opens the persons picker in select mode. The tax ID comes back in VELTEVIK_varstr1 and the
    ''' name in VELTEVIK_varstr4.
    ''' </summary>
    Private Sub ButtonAyudaRut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRut.Click
        Dim M_Per As New FormBPersonas
        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = ""
        ' The picker receives the current tax ID through VELTEVIK_LlaveActual3 and returns the chosen
        ' ID and name through the shared variables.
        VELTEVIK_LlaveActual3 = TxtRut.Text
        M_Per.ShowDialog()
        txtRut.Text = VELTEVIK_varstr1
        txtNombre.Text = VELTEVIK_varstr4
    End Sub

    ''' <summary>
    ''' Replaces the text with the result of ChequeaRut before the lookup, so both the query and the
    ''' box use that returned form. The procedure's third argument is passed as an empty literal.
    ''' When no person is found, the name box is blanked.
    ''' </summary>
    Private Sub TxtRut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRut.LostFocus
        If TxtRut.Text <> "" Then
            TxtRut.Text = ChequeaRut(TxtRut.Text)
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand
            cmd.CommandText = "exec TORVEREX_mpersonas_editar @Cliente, @Empresa, '', @Rut"
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@Rut", TxtRut.Text)
            cmd.Connection = Conn
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            If reader.Read Then
                Me.TxtNombre.Text = IIf(IsDBNull(reader("RazonSocial")), "", reader("RazonSocial"))
            Else
                txtNombre.Text = ""
            End If
            reader.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Val returns 0 for empty or non-numeric text, and 0 skips the lookup. Text such as "12abc"
    ''' gives 12 and is searched. A hit fills the account code, its name and widctacont. A miss
    ''' clears both boxes and sets widctacont to 0. Assigning TxtCuenta.Text from code does not
    ''' raise LostFocus, so Carga_Cuenta does not run again here.
    ''' </summary>
    Private Sub TxtCorrelativo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCorrelativo.LostFocus
        If Val(TxtCorrelativo.Text) <> 0 Then
            Abre_Coneccion(False)
            Dim cmd As New SqlCommand
            cmd.CommandText = "exec TORVEREX_mplancuenta_buscarcorrelativo @Cliente, @Empresa, @Ano, @Correlativo"
            cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            cmd.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
            cmd.Parameters.AddWithValue("@Correlativo", Val(TxtCorrelativo.Text))
            cmd.Connection = Conn
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            If reader.Read Then
                Me.TxtNombreCuenta.Text = IIf(IsDBNull(reader("Nombre")), "", reader("Nombre"))
                Me.TxtCuenta.Text = IIf(IsDBNull(reader("Cuenta")), "", reader("Cuenta"))
                widctacont = IIf(IsDBNull(reader("idctacont")), "", reader("idctacont"))
            Else
                txtNombreCuenta.Text = ""
                TxtCuenta.Text = ""
                widctacont = 0
            End If
            reader.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' The only check is that an account code is present. The picker is filtered by widctacont,
    ''' which holds the value from the most recent account lookup.
    ''' </summary>
    Private Sub ButtonAyudaClasificador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClasificador.Click
        If TxtCuenta.Text = "" Then
            MsgBox("Debe Seleccionar Cuenta Contable")
            Exit Sub
        End If
        Dim M_Cta As New FormEPlanCtaClasif
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = widctacont
        M_Cta.ShowDialog()
        TxtClasificador.Text = VELTEVIK_varstr1
        TxtNombreClasificador.Text = VELTEVIK_varstr2
    End Sub

    ''' <summary>
    ''' Leaving the box after typing a code fills the name and refreshes widctacont.
    ''' </summary>
    Private Sub TxtCuenta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCuenta.LostFocus
        Carga_Cuenta()
    End Sub

    ''' <summary>
    ''' Uses a second account picker with the same select contract, then calls Carga_Cuenta to
    ''' refresh the name and widctacont.
    ''' </summary>
    Private Sub ButtonAyudaCuentaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCuentaA.Click
        Dim Forma As New FormBCuentasContables

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        Forma.ShowDialog()
        txtCuenta.Text = VELTEVIK_varstr1
        txtNombreCuenta.Text = VELTEVIK_varstr2
        Carga_Cuenta()

    End Sub

    ''' <summary>
    ''' Hides the analysis panel before Buscar reloads the results grid.
    ''' </summary>
    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        PanelCuentaAnalisis.Visible = False

        Buscar()
    End Sub

    ''' <summary>
    ''' Param must be exactly "Editar" or "Seleccionar", and any other value does nothing. The
    ''' movement id is read from column "IdMovto1" of the current cell's row.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        Dim M_Doc As New FormEContMov
        ' This acts only when a grid cell is current and selected. Editing refreshes the search
        ' after the entry form closes. Selecting returns the movement id through VELTEVIK_varnum1 and
        ' closes this form.
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected Then
                If Param = "Editar" Then
                    VELTEVIK_AccionActual = "Editar"
                    VELTEVIK_LlaveActual = DGVBuscar("IdMovto1", DGVBuscar.CurrentCell.RowIndex).Value
                    VELTEVIK_LlaveActual2 = "Editable"
                    ' KeyBuscar receives the same id. Llena_Detalle later uses KeyBuscar to find a
                    ' detail row by IdMovtoDet.
                    KeyBuscar = DGVBuscar("IdMovto1", DGVBuscar.CurrentCell.RowIndex).Value
                    M_Doc.ShowDialog()
                    Buscar()
                ElseIf Param = "Seleccionar" Then
                    VELTEVIK_varnum1 = DGVBuscar("IdMovto1", DGVBuscar.CurrentCell.RowIndex).Value
                    Me.Close()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the header to defaults taken from VELTEVIK_Fecha and from the first entries of
    ''' aEstadoCont and aTipoDigitacion. It also rebuilds the combos and disables the detraction
    ''' payment button until Activa_Campos enables it.
    ''' </summary>
    Private Sub Inicia_campos()
        ComboTipoMovto.Text = ""
        TxtNroMovto.Text = 0
        DTPFecha.Value = VELTEVIK_Fecha
        TxtMes.Text = Month(VELTEVIK_Fecha)
        TxtAno.Text = Year(VELTEVIK_Fecha)
        TxtGlosa.Text = ""
        TxtEstadoCont.Text = aEstadoCont(0)
        TxtTipoDigitacion.Text = aTipoDigitacion(0)
        TxtTotalDebe.Text = 0
        TxtTotalHaber.Text = 0
        TxtTotalDiferencia.Text = 0
        TxtNombreClasificador.Text = ""

        ' Each of the first four movement types is added only when BuscarAtrib returns False for
        ' it, so the combo can hold between zero and four items. The first item is selected only
        ' if at least one was added.
        ComboTipoMovto.Items.Clear()
        If BuscarAtrib(aTipoMovto(0)) = False Then
            ComboTipoMovto.Items.Add(aTipoMovto(0))
        End If
        If BuscarAtrib(aTipoMovto(1)) = False Then
            ComboTipoMovto.Items.Add(aTipoMovto(1))
        End If
        If BuscarAtrib(aTipoMovto(2)) = False Then
            ComboTipoMovto.Items.Add(aTipoMovto(2))
        End If
        If BuscarAtrib(aTipoMovto(3)) = False Then
            ComboTipoMovto.Items.Add(aTipoMovto(3))
        End If
        If ComboTipoMovto.Items.Count > 0 Then
            ComboTipoMovto.SelectedIndex = 0
        End If

        DGVBuscar.SelectionMode = DataGridViewSelectionMode.CellSelect
        DGVBuscar.MultiSelect = True


        ' All three cheque forms are always added, so SelectedIndex 0 is always valid here.
        Cb_formacheque.Items.Clear()
        Cb_formacheque.Items.Add(FormaCheque(0))
        Cb_formacheque.Items.Add(FormaCheque(1))
        Cb_formacheque.Items.Add(FormaCheque(2))

        Cb_formacheque.SelectedIndex = 0
        Button4.Enabled = False
        DGVCuentas.SelectionMode = DataGridViewSelectionMode.CellSelect
        DGVCuentas.MultiSelect = True


        btnPagoDetracciones.Enabled = False
    End Sub

    ''' <summary>
    ''' Sets control states for n = 1 (creating), 2 (editing) or 3 (viewing), and any other n leaves
    ''' them unchanged. Buttons that depend on permission call Valida_Usuario("H1", code): code 2
    ''' for New, 3 for Edit, Notes and Attachments, and 4 for Delete.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then
            'Creando
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelCuentas.Enabled = False
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False
            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            LblAccion.Text = "Creando..."
            btnPagoDetracciones.Enabled = False

        ElseIf n = 2 Then
            'Editando
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelCuentas.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = Valida_Usuario("H1", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("H1", 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            LblAccion.Text = "Editando..."
            btnPagoDetracciones.Enabled = True
        ElseIf n = 3 Then
            'Visualizando
            PanelCabeza.Enabled = False
            PanelTotales.Enabled = False
            ' In view mode, the accounts panel stays usable only while MOD_AccionActual is
            ' "Nuevo".
            PanelCuentas.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("H1", 2)
            ButtonEditar.Enabled = Valida_Usuario("H1", 3)
            ButtonEliminar.Enabled = Valida_Usuario("H1", 4)
            ButtonImprimir.Enabled = True
            ButtonNotas.Enabled = Valida_Usuario("H1", 3)
            ButtonAdjuntos.Enabled = Valida_Usuario("H1", 3)
            LblAccion.Text = "Vista"
            btnPagoDetracciones.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Reads the header for the id in TxtIdMovto, and Val turns an empty id into 0. Null text
    ''' columns become "" and null numeric columns become "0". A null date becomes the string
    ''' "01/01/1900", which is converted to a date using the current culture. When no row is found,
    ''' the header fields keep their previous values.
    ''' </summary>
    Private Sub Llena_Campos()
        Abre_Coneccion(False)
        Dim Cmd As New SqlCommand
        Dim reader As SqlDataReader
        Cmd.CommandText = "exec TORVEREX_contmovtocabeza_editar @Cliente, @Empresa, @IdMovto"
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Cmd.Parameters.AddWithValue("@IdMovto", Val(TxtIdMovto.Text))
        Cmd.Connection = Conn
        reader = Cmd.ExecuteReader()
        ' These are set from VELTEVIK_Fecha whether or not the header is found.
        TextBox2.Text = VELTEVIK_Fecha.Month.ToString
        TextBox1.Text = VELTEVIK_Fecha.Year.ToString

        If reader.Read Then
            ComboTipoMovto.Text = IIf(IsDBNull(reader("TipoMovto")), "", reader("TipoMovto"))
            TxtNroMovto.Text = IIf(IsDBNull(reader("NroMovto")), "0", reader("NroMovto"))
            DTPFecha.Value = IIf(IsDBNull(reader("Fecha")), "01/01/1900", reader("Fecha"))
            TxtMes.Text = IIf(IsDBNull(reader("Mes")), "0", reader("Mes"))
            TxtAno.Text = IIf(IsDBNull(reader("Ano")), "0", reader("Ano"))
            TxtGlosa.Text = IIf(IsDBNull(reader("Glosa")), "", reader("Glosa"))
            TxtEstadoCont.Text = IIf(IsDBNull(reader("EstadoCont")), "", reader("EstadoCont"))
            TxtTipoDigitacion.Text = IIf(IsDBNull(reader("TipoDigitacion")), "", reader("TipoDigitacion"))
            TxtTotalDebe.Text = IIf(IsDBNull(reader("TotalDebe")), "0", reader("TotalDebe"))
            TxtTotalHaber.Text = IIf(IsDBNull(reader("TotalHaber")), "0", reader("TotalHaber"))
            cboIFRS.Text = IIf(IsDBNull(reader("IFRS")), "", reader("IFRS"))

            ' The totals are reformatted with N2, so 1234.5 is shown as "1,234.50" in a culture
            ' that groups with commas. The difference below is debe minus haber: for example,
            ' 1,000.00 and 400.00 give 600.00.
            TxtTotalDebe.Text = CDbl(TxtTotalDebe.Text).ToString("N2")
            TxtTotalHaber.Text = CDbl(TxtTotalHaber.Text).ToString("N2")
            TxtTotalDiferencia.Text = ((CDbl(TxtTotalDebe.Text).ToString("N2")) - (CDbl(TxtTotalHaber.Text).ToString("N2"))).ToString("N2")

        End If
        ' The reader is closed and the connection released before Chequea_Total runs and before
        ' Llena_Detalle opens the connection again.
        reader.Close()
        Cierra_Coneccion()
        Chequea_Total()

        'LLenando detalle
        Llena_Detalle()
    End Sub

    ''' <summary>
    ''' Loads the detail lines for TxtIdMovto into one DataTable, which is bound to both DGVCuentas
    ''' and Grilla.
    ''' </summary>
    Private Sub Llena_Detalle()
        Abre_Coneccion(False)
        ' The detail year comes from VELTEVIK_Fecha, not from the header's TxtAno.
        Dim DA As New SqlDataAdapter("exec TORVEREX_contmovtodetalle_buscar @Cliente, @Empresa, @IdMovto, @Ano", Conn)
        DA.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        DA.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        DA.SelectCommand.Parameters.AddWithValue("@IdMovto", TxtIdMovto.Text)
        DA.SelectCommand.Parameters.AddWithValue("@Ano", Year(VELTEVIK_Fecha))
        Dim BS As New BindingSource

        Dim DT As New DataTable
        DA.Fill(DT)
        BS.DataSource = DT

        DGVCuentas.DataSource = BS.DataSource
        Grilla.DataSource = BS.DataSource
        Cierra_Coneccion()

        ' When KeyBuscar is nonzero, Find looks for the row whose IdMovtoDet equals it. Find
        ' returns -1 when there is no such row, and the scroll step is then skipped. DGVCuentas is
        ' rebound to the BindingSource itself so that the Position set here becomes the grid's
        ' current row.
        If KeyBuscar <> 0 Then
            Dim I As Integer
            I = BS.Find("IdMovtoDet", KeyBuscar)
            BS.Position = I
            DGVCuentas.DataSource = BS
            Grilla.DataSource = BS.DataSource
            If I >= 0 Then
                DGVCuentas.FirstDisplayedScrollingRowIndex = I
            End If
        End If
        Chequea_Total()
    End Sub
End Class
