' Sets up a form that either prints a payment detail listing or produces payment payrolls,
' depending on the mode value read at load time. On load the form reads the mode and the shared
' period values and fills the cost-center combo from the database. Inicia_campos then builds the
' month list and fixed option combos and shows or hides controls for the chosen mode, before
' payrolls are filled. Mode 0 shows the payment-form choice and the print button; any other mode
' shows the bank list, origin bank combo, payment date and Button1. Each database read opens the
' shared connection, fills through a parameterized adapter and closes the connection again.
Partial Public Class FormERemListadoPago
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wired to this form's own FormClosing event, so ClearMemory runs every time the form closes.
    ''' </summary>
    Private Sub FormERemImpUnico_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call ClearMemory()
    End Sub

    Private Sub FormERemListadoPago_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' vtipo must be set first because Inicia_campos branches on it to pick the print-detail
        ' layout (0) or the payroll layout (any other value).
        vtipo = VELTEVIK_LlaveActual
        'Cargar Centro de Resultado
        Call Llena_Centroresultado()
        ' These month and year values hold only until Inicia_campos runs, since it rebinds
        ' ComboMes and rewrites Txtano from VELTEVIK_Fecha.
        ComboMes.Text = VELTEVIK_LlaveActual3
        Txtano.Text = VELTEVIK_LlaveActual2
        'llama mes por contabilidad
        Call Inicia_campos()
        'llena nomina
        Call Llena_Nóminas()
    End Sub
    Private Sub Inicia_campos()
        ' Month source table: the column is added without a type, so it defaults to String and the
        ' rows hold the numbers 1 to 12 as text.
        Dim dt As New DataTable
        dt.Columns.Add("mes")
        For i As Integer = 1 To 12
            dt.Rows.Add(i)
        Next
        ' Account, description, agreement, payroll id and the four endorsement and payment option
        ' controls start hidden in both modes.
        Me.Label4.Visible = False
        Me.txtCtaCargo.Visible = False
        Me.Label7.Visible = False
        Me.txtDescrip.Visible = False
        'Este es el convenio
        Me.Label25.Visible = False
        Me.txtCodConvenio.Visible = False
        Me.Label8.Visible = False
        Me.txtidNomina.Visible = False
        Me.lblendoso.Visible = False
        Me.lblMedioPago.Visible = False
        Me.lblValeVista.Visible = False
        Me.lblVirtual.Visible = False
        Me.CboTipoEndoso.Visible = False
        Me.cboMedioPago.Visible = False
        Me.cboValeVista.Visible = False
        Me.cboVirtual.Visible = False


        ' Each option combo is cleared before filling so a repeated call does not duplicate
        ' entries, and index 0 is preselected, for example Endosable.
        CboTipoEndoso.Items.Clear()
        CboTipoEndoso.Items.Add("Endosable")
        CboTipoEndoso.Items.Add("Nominativo")
        CboTipoEndoso.SelectedIndex = 0

        cboMedioPago.Items.Clear()
        cboMedioPago.Items.Add("Meson")
        cboMedioPago.Items.Add("Correo")
        cboMedioPago.Items.Add("Empresa")
        cboMedioPago.SelectedIndex = 0

        cboValeVista.Items.Clear()
        cboValeVista.Items.Add("Acumulado")
        cboValeVista.Items.Add("Normal")
        cboValeVista.SelectedIndex = 0

        cboVirtual.Items.Clear()
        cboVirtual.Items.Add("Virtual")
        cboVirtual.Items.Add("Meson")
        cboVirtual.SelectedIndex = 0

        ComboMes.DataSource = dt
        ComboMes.DisplayMember = "Mes"
        ComboMes.ValueMember = "Mes"
        ' Preselects the current working month and year from VELTEVIK_Fecha, and the payment date
        ' picker starts on that same date.
        ComboMes.SelectedValue = VELTEVIK_Fecha.Month
        Txtano.Text = VELTEVIK_Fecha.Year
        DTPFechaPago.Value = VELTEVIK_Fecha

        ' Mode 0 prints the detail of payments; aformapagorem needs at least four entries, indexes
        ' 0 to 3, or these lines throw.
        If vtipo = 0 Then
            ComboFormapagorem.Items.Clear()
            ComboFormapagorem.Items.Add(aformapagorem(0))
            ComboFormapagorem.Items.Add(aformapagorem(1))
            ComboFormapagorem.Items.Add(aformapagorem(2))
            ComboFormapagorem.Items.Add(aformapagorem(3))
            ComboFormapagorem.SelectedIndex = 0
            Label22.Text = "Forma de Pago"
            ListBoxNominaGenerar.Visible = False
            Label5.Visible = False
            ComboFormapagorem.Visible = True
            ComboBanco.Visible = False
            ComboTipoNomina.Visible = False
            Label3.Visible = False
            DTPFechaPago.Visible = False
            Label6.Visible = False
            txtidNomina.Visible = False
            Label25.Visible = False
            Label8.Visible = False
            Me.Text = "Imprimir Detalle de pagos"
            Label12.Text = "Imprimir Detalle de pagos"
            Button1.Visible = False
            ButtonImprimir.Visible = True
        Else
            ' Payroll mode: entries keep their insertion order, so adding one in the middle shifts
            ' the SelectedIndex of every entry below it.
            ListBoxNominaGenerar.Items.Clear()
            ListBoxNominaGenerar.Items.Add("Banco Estado 1")
            ListBoxNominaGenerar.Items.Add("Banco Estado 2")
            ListBoxNominaGenerar.Items.Add("BCI")
            ListBoxNominaGenerar.Items.Add("BCI Transfer")
            ListBoxNominaGenerar.Items.Add("BCI Vale Vista")
            ListBoxNominaGenerar.Items.Add("BCI 3")
            ListBoxNominaGenerar.Items.Add("BCI 4")
            ListBoxNominaGenerar.Items.Add("BCI 5")
            ListBoxNominaGenerar.Items.Add("Santander")
            ListBoxNominaGenerar.Items.Add("Santander2")
            ListBoxNominaGenerar.Items.Add("Santander3")
            ListBoxNominaGenerar.Items.Add("Bice")
            ListBoxNominaGenerar.Items.Add("BBVA")
            ListBoxNominaGenerar.Items.Add("Chile - Nomina de Pago")
            ListBoxNominaGenerar.Items.Add("Chile - Otro Formato")
            ListBoxNominaGenerar.Items.Add("BCI - SCOTIABANK Nomb. Banco")
            ListBoxNominaGenerar.Items.Add("Banco Chile 2")
            ListBoxNominaGenerar.Items.Add("Banco Chile 3")
            ListBoxNominaGenerar.SelectedIndex = 0
            ButtonImprimir.Visible = False
            ' Origin banks come from the database; the payroll type combo is filled with
            ' Liquidación and Anticipo but stays hidden along with its label.
            Call Llena_Banco()
            ComboBanco.Visible = True
            Label22.Text = "Banco Origen del Pago"
            Label22.Visible = True
            ComboTipoNomina.Items.Clear()
            ComboTipoNomina.Items.Add("Liquidación")
            ComboTipoNomina.Items.Add("Anticipo")
            ComboTipoNomina.SelectedIndex = 0
            Label6.Visible = False
            ComboTipoNomina.Visible = False

            ListBoxNominaGenerar.Visible = True
            Label5.Visible = True
            ComboFormapagorem.Visible = False
            Label3.Visible = True
            DTPFechaPago.Visible = True
            Me.Text = "Imprimir Nómina de pagos"
            Label12.Text = "Imprimir Nómina de pagos"
            Button1.Visible = True
        End If

    End Sub
    Private Sub Llena_Centroresultado()
        Dim tbl2 As DataTable = New DataTable
        Dim da2 As SqlClient.SqlDataAdapter
        Dim sSQL2 As String
        sSQL2 = "exec TORVEREX_mcresultados_buscarAtrib @Cliente,@Empresa,@Obra,@Usuario"

        ' Opens the shared Conn before the adapter uses it; Cierra_Coneccion closes it at the end
        ' of the method.
        Abre_Coneccion(False)
        da2 = New SqlClient.SqlDataAdapter(sSQL2, Conn)
        ' Appending an empty string turns a Nothing global into an empty parameter value.
        da2.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da2.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da2.SelectCommand.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        da2.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario & "")
        da2.Fill(tbl2)
        ComboCResultado.DataSource = tbl2
        ComboCResultado.DisplayMember = "cresultado"
        ComboCResultado.ValueMember = "cresultado"
        ' Selects the current cost center only if the result contains it; quotes are doubled so
        ' the DataTable filter expression stays valid, e.g. A'B becomes A''B.
        If tbl2.Select("cresultado = '" & (VELTEVIK_CResultado & "").Replace("'", "''") & "'").Length <> 0 Then ComboCResultado.SelectedValue = VELTEVIK_CResultado
        Cierra_Coneccion()
    End Sub
    Private Sub Llena_Banco()
        Dim ds As DataSet = New DataSet
        Dim da As SqlClient.SqlDataAdapter
        Dim sSQL As String

        sSQL = "TORVEREX_GLosa_Bancos @Cliente,@Empresa"

        Abre_Coneccion(False)
        da = New SqlClient.SqlDataAdapter(sSQL, Conn)
        da.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        da.SelectCommand.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        da.Fill(ds, "personal")
        ' The binding is removed before Items.Clear, because a bound ComboBox does not allow its
        ' Items collection to be changed.
        ComboBanco.DataSource = Nothing
        ComboBanco.Items.Clear()
        ComboBanco.DataSource = ds.Tables("personal")
        ' The stored procedure's result must include a Nombre column, which serves as both the
        ' display text and the value.
        ComboBanco.DisplayMember = "Nombre"
        ComboBanco.ValueMember = "Nombre"
        Cierra_Coneccion()
    End Sub
End Class
