' Sets up an employee record screen: the load handler labels it with country wording, fills fields
' and grids, and then runs the severance, vacation and contract-type steps in a fixed order. The
' form-level values set here (action, key, year) are in place before any fill routine runs.
' Severance figures are computed only when the severance box is ticked, and the Peru-only tab is
' removed for other countries. Because of Option Compare Text, string comparisons in this class
' ignore case, so "Peru" matches "PERU".
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Constructor.Utilidades
Imports System.Windows.Forms.DataGridView
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Partial Public Class FormERemFicha
    Inherits System.Windows.Forms.Form

    Private Sub FormERemFicha_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Labels take the country's wording from the VELTEVIK_ settings, so nothing in this screen
        ' hard-codes one country's terms.
        lblRut.Text = VELTEVIK_NombreIdPersona
        lblComuna.Text = VELTEVIK_NombreNivel3
        lblProvincia.Text = VELTEVIK_NombreNivel2
        lblRutPagadores.Text = VELTEVIK_NombreIdPersona + " Pagadores de Subsidio"
        lblSignoMoneda.Text = "Monto " + VELTEVIK_SignoMoneda

        Label36.Text = VELTEVIK_Alias_CodAFP
        Label19.Text = VELTEVIK_Alias_PrevisionSeguro

        DGVApv.Columns("MontoApvConv").HeaderText = "Monto " + VELTEVIK_SignoMoneda + " APV Conv"
        DGVApv.Columns("MontoApvEmpleador").HeaderText = "Monto " + VELTEVIK_SignoMoneda + " Empleador"


        ' The action and key are copied before Inicia_campos and Llena_Campos run, so any later
        ' step that uses them sees this record.
        MOD_AccionActual = VELTEVIK_AccionActual
        Xidficha = VELTEVIK_LlaveActual
        ' The year comes from VELTEVIK_Fecha, not from today's date.
        TxtAno.Text = Year(VELTEVIK_Fecha)

        Inicia_campos()
        Llena_Campos()

        ' These headers are renamed only after the fields are filled and before the licence data
        ' is loaded.
        DgvLicencia.Columns("DataGridViewTextBoxColumn5").HeaderText = "Dias " + VELTEVIK_Alias_Licencia
        DgvLicencia.Columns("fechaLicencia").HeaderText = "Fecha " + VELTEVIK_Alias_Licencia

        Llena_Detalle_GrillaCargas()
        Llena_GrillaAPV()
        Llena_Detalle_GrillaVaca()


        BuscarContrato()
        BuscarPrestamos()

        ' Val returns 0 for an empty or non-numeric key, so "" or "abc" gives Activa_Campos(1),
        ' while "15" gives Activa_Campos(3).
        If Val(Xidficha) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If


        busca_finiquitos()
        llenaCabezaFiniquito()

        ' The severance totals need the parameters and variables loaded first. The first date is
        ' then copied from the contract start, and only after that is calcula_totalfiniquito
        ' called.
        If Cheqfiniquito.Checked = True Then
            BuscarParamFiniquito()
            buscar_variableFiniquito()

            DTPFecha1Cont.Value = DTPFInicioContra.Value
            calcula_totalfiniquito()

        End If

        Suma()
        ' The days value is copied into the severance box before SumaVacaciones runs.
        TxtdiasOEmpF.Text = TxtdiasOEmp.Text
        SumaVacaciones()
        BuscarLicencias()

        Calcula_DiasVacaciones()
        CalcularSaldoVacaciones()



        ValidarTipoContrato()

        If VELTEVIK_Pais = "PERU" Then
            llenaComboBoxGeneralVarios()

        Else
            ' Outside Peru the tab is removed rather than hidden, so it cannot be reached at all.
            TabControlFicha.TabPages.Remove(TabPage16)
        End If

    End Sub

    Private Sub FormERemFicha_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub
    Private Sub obtener_ConceptoINE()

        Dim dts As New DataSet
        Dim sentencia As String = "exec TORVEREX_codINE_buscar @Cliente, @Empresa, @NFicha, @CResultado"
        Dim da As SqlDataAdapter
        ' The connection is opened before the Try block, and the Finally block closes it even if
        ' Fill throws. If(x, "") sends an empty string in place of Nothing.
        Abre_Coneccion(False)
        Try
            da = New SqlDataAdapter(sentencia, Conn)
            da.SelectCommand.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            da.SelectCommand.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            da.SelectCommand.Parameters.AddWithValue("@NFicha", If(TxtNficha.Text, ""))
            da.SelectCommand.Parameters.AddWithValue("@CResultado", If(VELTEVIK_CResultado, ""))
            da.Fill(dts, "CodINE")
            ComboCodINE.DataSource = dts.Tables("CodINE")
            ' "concepto" and "numero" must be columns returned by TORVEREX_codINE_buscar.
            ComboCodINE.DisplayMember = "concepto"
            ComboCodINE.ValueMember = "numero"
        Finally
            Cierra_Coneccion()
        End Try

    End Sub

    Private Sub ValidarTipoContrato()
        ' Only the option at index 1 disables the end date and shows the per-job panels. Any other
        ' text, including an empty one, shows the normal indemnity controls instead.
        If ComboTipoPlazoFijo.Text = aComboTipoPlazoFijo(1) Then
            DTPFTermContrato.Enabled = False

            PanelxObraOFaena.Visible = True
            PanelHaberesPorObraOFaena.Visible = True

            PanelIndemNormal.Visible = False
            TXT1.Visible = False
            TXT2.Visible = False
            TXT3.Visible = False
            TxtHabImpo.Visible = False
            Label145.Visible = False

        Else
            DTPFTermContrato.Enabled = True


            PanelxObraOFaena.Visible = False
            PanelHaberesPorObraOFaena.Visible = False

            PanelIndemNormal.Visible = True
            TXT1.Visible = True
            TXT2.Visible = True
            TXT3.Visible = True
            TxtHabImpo.Visible = True
            Label145.Visible = True


        End If




    End Sub


End Class
