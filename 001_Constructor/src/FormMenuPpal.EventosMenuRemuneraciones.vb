' Menu click handlers for the main form that pass settings to the next screen and then open it.
' Each handler fills shared VELTEVIK_ values, such as an action word ("Buscar", "Seleccionar",
' "Editar" or "Nuevo"), the key slots VELTEVIK_LlaveActual to VELTEVIK_LlaveActual6 and the
' scratch values VELTEVIK_varstr and VELTEVIK_varnum. Most screens open modally with ShowDialog,
' and a few open with Show. Several handlers take the year and month from VELTEVIK_Fecha and ask
' Estado_Periodo or Estado_PeriodoR whether that period exists, and they stop with a message box
' when the answer is empty. The cost-centre handler reads back the choice that its dialog leaves
' in VELTEVIK_varstr1 and resolves the work site through Llena_Obra, which runs two queries on the
' shared connection Conn. Option Compare Text makes = and <> on strings in this file
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each handler passes its settings to the next screen through shared VELTEVIK_ values, not through
    ''' constructor arguments. They must be assigned before ShowDialog or Show for the screen to see
    ''' them.
    ''' </summary>
    Private Sub ConciliacionBancariaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConciliacionBancariaToolStripMenuItem.Click
        Dim MyForm As New FormBCuentasConciliables
        Dim MyForm2 As New FormEConciliacion
        ' Both scratch strings are cleared so that nothing left by an earlier screen reaches the
        ' account selection screen opened through OpenSubForm.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        OpenSubForm(FormBCuentasConciliables)
    End Sub

    Private Sub PeriodosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeriodosToolStripMenuItem.Click
        Dim MyForm As New FormBPeriodos
        VELTEVIK_AccionActual = "Seleccionar"
        ' ShowDialog blocks this handler until the period screen closes, so the shared values stay
        ' as set here for the whole time the screen is open.
        MyForm.ShowDialog()
    End Sub

    Private Sub ParametrosAnualesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametrosAnualesToolStripMenuItem.Click
        Dim MyForm As New FormEParametrosCont
        VELTEVIK_AccionActual = "Seleccionar"
        MyForm.ShowDialog()
    End Sub

    Private Sub AprobacionLibrosAuxiliaresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AprobacionLibrosAuxiliaresToolStripMenuItem.Click
        Dim MyForm As New FormAContDoc
        ' The year and month of the working date become the period key. For example, any date in
        ' March gives VELTEVIK_varnum2 = 3, and its year goes into VELTEVIK_varnum1.
        VELTEVIK_varnum1 = Year(VELTEVIK_Fecha)
        VELTEVIK_varnum2 = Month(VELTEVIK_Fecha)
        ' An empty state means no accounting period exists for the year and month of VELTEVIK_Fecha.
        ' The book screen is not opened in that case.
        VELTEVIK_EstadoPeriodo = Estado_Periodo(VELTEVIK_varnum1, VELTEVIK_varnum2)
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Estado No encontrado.")
        Else
            ' The action is set only after the period check passes, so a failed check leaves
            ' VELTEVIK_AccionActual unchanged.
            VELTEVIK_AccionActual = "Buscar"
            MyForm.ShowDialog()

        End If
    End Sub

    Private Sub VouchersDeAperturaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VouchersDeAperturaToolStripMenuItem.Click
        ' No shared value is set here, so the opening voucher screen sees whatever an earlier
        ' handler left in the VELTEVIK_ values.
        Dim MyForm As New FormEContMovApertura
        MyForm.ShowDialog()
    End Sub

    Private Sub ConfigurarEResultadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurarEResultadosToolStripMenuItem.Click
        Dim MyForm As New FormBContEResulCabeza
        VELTEVIK_AccionActual = "Buscar"
        MyForm.ShowDialog()
    End Sub

    Private Sub BalanceGeneralToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceGeneralToolStripMenuItem1.Click
        Dim MyForm As New FormGContBalance
        VELTEVIK_AccionActual = "Buscar"
        ' Show, unlike ShowDialog, returns at once and leaves the balance screen open beside the
        ' menu. While it stays open, any other menu handler can change the shared values it reads.
        MyForm.Show()
    End Sub

    Private Sub BalanceEResultadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceEResultadosToolStripMenuItem.Click
        Dim MyForm As New FormGContEResultado
        VELTEVIK_AccionActual = "Buscar"
        MyForm.ShowDialog()
    End Sub

    Private Sub LiborMayorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LiborMayorToolStripMenuItem.Click
        Dim MyForm As New FormInfContLMayorP
        VELTEVIK_AccionActual = "Buscar"
        ' LlaveActual2 and LlaveActual3 both receive the current month, so the two keys start
        ' equal. For example, a date in March sets both to 3, and keys 4 and 5 are emptied.
        VELTEVIK_LlaveActual = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual2 = Month(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual4 = ""
        VELTEVIK_LlaveActual5 = ""
        ' The screen is opened modeless, so the menu stays usable and can overwrite the keys set
        ' above while it is open.
        MyForm.Show()
    End Sub

    Private Sub AnalisisDeCuentasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalisisDeCuentasToolStripMenuItem.Click
        Dim MyForm As New FormInfContCtasCorrP
        VELTEVIK_AccionActual = "Buscar"
        ' Only the year is taken from the working date here. The month key LlaveActual2 starts at
        ' 0.
        VELTEVIK_LlaveActual = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual2 = 0
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = ""
        ' LlaveActual5 receives the word "vacio" and not an empty string, unlike the other keys
        ' cleared in this handler.
        VELTEVIK_LlaveActual5 = "vacio"
        VELTEVIK_LlaveActual6 = ""
        MyForm.Show()
    End Sub

    Private Sub VouchersMasivosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VouchersMasivosToolStripMenuItem.Click
        Dim MyForm As New FormEContPagoM
        ' Key 0 is set just before a modeless Show, so the voucher screen starts from a zero key
        ' and not from a key left by another screen.
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        MyForm.Show()
    End Sub

    Private Sub BalanceGeneralToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BalanceGeneralToolStripMenuItem2.Click
        Dim MyForm As New FormInfContBalance8
        ' The reports from here through the cheque sequence open without setting any shared value,
        ' so each one depends only on state that already exists.
        MyForm.ShowDialog()
    End Sub

    Private Sub LibroMayorToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LibroMayorToolStripMenuItem1.Click
        Dim MyForm As New FormInfContLMayor
        MyForm.ShowDialog()
    End Sub

    Private Sub LibroDiarioToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LibroDiarioToolStripMenuItem2.Click
        Dim MyForm As New FormInfContLDiario
        MyForm.ShowDialog()
    End Sub

    Private Sub LibrosAuxiliaresToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LibrosAuxiliaresToolStripMenuItem1.Click
        Dim MyForm As New FormInfContLibros
        MyForm.ShowDialog()
    End Sub

    Private Sub AnalisisDeCuentaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalisisDeCuentaToolStripMenuItem1.Click
        Dim MyForm As New FormInfContCtasCorr
        MyForm.ShowDialog()
    End Sub

    Private Sub CorrelativoDeChequesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CorrelativoDeChequesToolStripMenuItem.Click
        Dim MyForm As New FormInfContChequera
        MyForm.ShowDialog()
    End Sub

    Private Sub DocumentosDeCompraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocumentosDeCompraToolStripMenuItem.Click
        Dim MyForm As New FormBCompraDoc
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual2 = 0
        VELTEVIK_LlaveActual3 = ""
        ' The document-state key starts at the first element of aEstadoDoc, and the other two keys
        ' are reset to 0 and empty.
        VELTEVIK_LlaveActual4 = aEstadoDoc(0)
        MyForm.ShowDialog()

    End Sub

    Private Sub GestiónDeComprasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GestiónDeComprasToolStripMenuItem.Click
        Dim MyForm As New FormBComprasGestion
        VELTEVIK_AccionActual = "Buscar"
        ' FormBComprasGestion is shared with the cost-management entry. "Compras" here and
        ' "Consumos" there in LlaveActual2 are the only difference between the two handlers.
        VELTEVIK_LlaveActual2 = "Compras"
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        MyForm.ShowDialog()
    End Sub

    Private Sub VariablesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VariablesToolStripMenuItem.Click
        VELTEVIK_LlaveActual2 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)
        ' A payroll period for the year and month of VELTEVIK_Fecha must already exist. Otherwise the
        ' screen is not opened.
        If Estado_PeriodoR(VELTEVIK_LlaveActual2, VELTEVIK_LlaveActual3) = "" Then
            MsgBox("No existe Periodo de Remuneraciones.")
            Exit Sub
        End If
        ' The payroll variables form is created only after the period check passes, so no instance
        ' exists when the check fails.
        Dim MyForm As New FormBRemVariables
        VELTEVIK_AccionActual = "Buscar"
        MyForm.ShowDialog()

    End Sub

    Private Sub ImpuestoUnicoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpuestoUnicoToolStripMenuItem.Click
        Dim MyForm As New FormBRemImpUnico
        VELTEVIK_AccionActual = "Buscar"
        ' No period check is made here. The tax screen receives the year and month even when
        ' Estado_PeriodoR would return an empty state for them.
        VELTEVIK_LlaveActual2 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)
        MyForm.ShowDialog()
    End Sub

    Private Sub ButtonSoporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSoporte.Click
        Dim MyForm As New FormBSoporte
        VELTEVIK_AccionActual = "Buscar"
        ' The support screen receives "Usuario" in LlaveActual2. LlaveActual6 is emptied so that
        ' no filter from an earlier screen carries over.
        VELTEVIK_LlaveActual2 = "Usuario"
        VELTEVIK_LlaveActual6 = ""
        MyForm.ShowDialog()

    End Sub

    Private Sub AprobadoresConveniosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AprobadoresConveniosToolStripMenuItem.Click
        Dim MyForm As New FormBAprobadores
        ' FormBAprobadores is opened by two entries. LlaveActual 2 here and 3 in the next handler
        ' tell it which approvers to show, and LlaveActual2 is emptied in both.
        VELTEVIK_LlaveActual = 2
        VELTEVIK_LlaveActual2 = ""
        MyForm.ShowDialog()
    End Sub

    Private Sub AprobadoresDocumTribuContabilidadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AprobadoresDocumTribuContabilidadToolStripMenuItem.Click
        Dim MyForm As New FormBAprobadores
        VELTEVIK_LlaveActual = 3
        VELTEVIK_LlaveActual2 = ""
        MyForm.ShowDialog()

    End Sub

    Private Sub ButtonNovedades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNovedades.Click
        Dim MyForm As New FormAdminENovedades
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual6 = ""
        ' This is the only handler in this file that hands a value to its screen through a
        ' property. It passes the text of LKLBLVERSION before the dialog opens.
        MyForm.version = LKLBLVERSION.Text
        MyForm.ShowDialog()
    End Sub

    Private Sub ButtonCambioClave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCambioClave.Click
        ' The password-change screen gets only the action word. No key slot is reset for it.
        Dim MyForm As New FormECambioClave
        VELTEVIK_AccionActual = "Buscar"
        MyForm.ShowDialog()
    End Sub

    Private Sub GestiónDeCostosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GestiónDeCostosToolStripMenuItem1.Click
        Dim MyForm As New FormBComprasGestion
        VELTEVIK_AccionActual = "Buscar"
        ' This is the same screen as the purchase-management entry, switched by "Consumos" in
        ' LlaveActual2. Both scratch strings are cleared as they are there.
        VELTEVIK_LlaveActual2 = "Consumos"
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        MyForm.ShowDialog()
    End Sub

    Private Sub ConstantesDelMesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConstantesDelMesToolStripMenuItem.Click
        VELTEVIK_LlaveActual2 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)
        ' The state is stored in VELTEVIK_EstadoPeriodoRem before the form opens, so the form can read
        ' it.
        VELTEVIK_EstadoPeriodoRem = Estado_PeriodoR(VELTEVIK_LlaveActual2, VELTEVIK_LlaveActual3)
        If VELTEVIK_EstadoPeriodoRem = "" Then
            MsgBox("No existe Periodo de Remuneraciones.")
            Exit Sub
        End If
        Dim MyForm As New FormERemValorConstantes
        VELTEVIK_AccionActual = "Buscar"
        MyForm.ShowDialog()

    End Sub

    Private Sub MovimientosDelPersonalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MovimientosDelPersonalToolStripMenuItem.Click
        Dim MyForm As New FormBGlosas1
        VELTEVIK_AccionActual = "Buscar"
        ' FormBGlosas1 and FormBGlosasRut are each shared by several entries. The number in
        ' VELTEVIK_LlaveActual is what tells them apart.
        VELTEVIK_LlaveActual = 6
        MyForm.ShowDialog()

    End Sub

    Private Sub ParámetroPreviredToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub InstitucionesAPVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstitucionesAPVToolStripMenuItem.Click
        Dim MyForm As New FormBGlosasRut
        VELTEVIK_AccionActual = "Buscar"
        ' Number 7 selects the entry shown by FormBGlosasRut. Numbers 9 and 11 below open the same
        ' form for other lists.
        VELTEVIK_LlaveActual = 7
        MyForm.ShowDialog()

    End Sub

    Private Sub CódigosCajasExRégimenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CódigosCajasExRégimenToolStripMenuItem.Click
        Dim MyForm As New FormBGlosasRut
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 9
        MyForm.ShowDialog()

    End Sub

    Private Sub CódigosCajasExRégDesahucioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CódigosCajasExRégDesahucioToolStripMenuItem.Click
        Dim MyForm As New FormBGlosasRut
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 11
        MyForm.ShowDialog()

    End Sub

    Private Sub PagadoresSubsidioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PagadoresSubsidioToolStripMenuItem.Click
        Dim MyForm As New FormBGlosas1
        VELTEVIK_AccionActual = "Buscar"
        ' The value 11 is also used with FormBGlosasRut. Each form reads the number on its own, so
        ' equal numbers on the two forms select unrelated lists.
        VELTEVIK_LlaveActual = 11
        MyForm.ShowDialog()

    End Sub

    Private Sub CambioCentroResultadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambioCentroResultadoToolStripMenuItem.Click
        Dim MyForm As New FormBGlosas2
        ' The choice is cleared before the dialog so that a value left by an earlier selection is
        ' not taken as a new one when the dialog closes.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        MyForm.ShowDialog()
        ' A dialog closed without a choice keeps the cost centre, the work site and their labels.
        If VELTEVIK_varstr1 <> "" Then
            VELTEVIK_CResultado = VELTEVIK_varstr1
            LblCr.Text = VELTEVIK_CResultado
            ' Llena_Obra reads VELTEVIK_CResultado, so this call must stay after the assignment above.
            VELTEVIK_Obra = Llena_Obra()
            LblObra.Text = VELTEVIK_Obra
        End If
    End Sub

    ''' <summary>
    ''' Resolves the work site in two lookups. The first finds the obra linked in mobras to the
    ''' current client, company and cost centre. The second returns that obra only if
    ''' admin_UsuariosEmpObras lists it for VELTEVIK_Usuario. For example, a cost centre whose obra
    ''' is not assigned to the user yields an empty string.
    ''' </summary>
    Private Function Llena_Obra() As String
        Abre_Coneccion(False)
        Dim varobra As String
        Dim Cmd_PL81 As New SqlClient.SqlCommand
        Dim dr_Pl81 As SqlClient.SqlDataReader
        ' The query text is fixed and the values go in as parameters, so no value is pasted into
        ' the SQL.
        Cmd_PL81.CommandText = String.Format("Select obra from mobras where Cliente=@Cliente and Empresa=@Empresa and cresultado=@CResultado")
        Cmd_PL81.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cmd_PL81.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Cmd_PL81.Parameters.AddWithValue("@CResultado", VELTEVIK_CResultado)
        ' SqlCommand.CommandTimeout is in seconds, so the query may run for a long time before it
        ' fails.
        Cmd_PL81.CommandTimeout = 15000
        Cmd_PL81.Connection = Conn
        dr_Pl81 = Cmd_PL81.ExecuteReader()
        ' Only the first matching row is read. If several rows share the same client, company and
        ' cost centre, the rest are ignored.
        If dr_Pl81.Read Then
            ' IIf evaluates both branches and then picks one. A NULL obra becomes an empty string,
            ' and any other value is converted to a string on assignment.
            varobra = IIf(DBNull.Value.Equals(dr_Pl81("obra")), "", dr_Pl81("obra"))
        Else
            varobra = ""
        End If
        ' The reader is closed before the next ExecuteReader on the same connection, since a
        ' SqlConnection allows only one open reader by default.
        dr_Pl81.Close()
        ' A fresh command is created so that the parameters of the first query do not carry into
        ' the second, where AddWithValue would otherwise add duplicate names.
        Cmd_PL81 = New SqlClient.SqlCommand
        Cmd_PL81.CommandText = String.Format("select Obra from admin_UsuariosEmpObras where CodigoCliente=@Cliente and Empresa=@Empresa and Usuario=@Usuario and Obra=@Obra")
        Cmd_PL81.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cmd_PL81.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        Cmd_PL81.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        ' When the first lookup found nothing, varobra is an empty string, and the second query
        ' then searches for an empty obra.
        Cmd_PL81.Parameters.AddWithValue("@Obra", varobra)
        Cmd_PL81.CommandTimeout = 15000
        Cmd_PL81.Connection = Conn
        dr_Pl81 = Cmd_PL81.ExecuteReader()
        If dr_Pl81.Read Then
            ' Assigning to the function name sets the return value, which is the obra only when
            ' the user is linked to it.
            Llena_Obra = IIf(DBNull.Value.Equals(dr_Pl81("obra")), "", dr_Pl81("obra"))
        Else
            Llena_Obra = ""
        End If
        dr_Pl81.Close()
        ' The connection is closed after both readers have been closed. The returned string is
        ' already held by then.
        Cierra_Coneccion()

    End Function
    Private Sub IngresoDeMaquinariaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IngresoDeMaquinariaToolStripMenuItem.Click
        Dim MyForm As New FormBMaq
        VELTEVIK_AccionActual = "Buscar"
        ' Only LlaveActual3 is reset for the machinery screen. The other key slots keep their
        ' earlier values.
        VELTEVIK_LlaveActual3 = ""
        MyForm.ShowDialog()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSoportePriririx.Click
        Dim MyForm As New FormBSoporteOnlinePriririx
        VELTEVIK_AccionActual = "Buscar"
        ' The online support screen starts with LlaveActual6 emptied, as the other support screen
        ' does.
        VELTEVIK_LlaveActual6 = ""
        MyForm.ShowDialog()

    End Sub

    Private Sub VistaIngresoVariablesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VistaIngresoVariablesToolStripMenuItem.Click
        ' FormBRemGrillas is opened by three entries. LlaveActual4 to LlaveActual6 select the
        ' mode: "ConfiguraVariables" with "SinControUsuarios", "ConfiguraInformes" with
        ' "SinControUsuarios", or "ValoresdelPersonal" with "ControUsuarios".
        Dim MyForm As New FormBRemGrillas
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual2 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual4 = "ConfiguraVariables"
        VELTEVIK_LlaveActual5 = "SinControUsuarios"
        VELTEVIK_LlaveActual6 = "UsoEnVaria"
        MyForm.ShowDialog()
    End Sub

    Private Sub AtribucionesUsuariosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AtribucionesUsuariosToolStripMenuItem1.Click
        Dim MyForm As New FormBRemUsuariosGrillas
        VELTEVIK_AccionActual = "Buscar"
        MyForm.ShowDialog()
        ' Activa_Menu runs only after the dialog has closed, so it sees whatever the screen
        ' changed.
        Activa_Menu()

    End Sub

    Private Sub InformesToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformesToolStripMenuItem10.Click
        Dim MyForm As New FormBRemGrillas
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual2 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual4 = "ConfiguraInformes"
        VELTEVIK_LlaveActual5 = "SinControUsuarios"
        VELTEVIK_LlaveActual6 = "UsoEnInfor"
        MyForm.ShowDialog()

    End Sub

    Private Sub MovimientosDelPersonalToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MovimientosDelPersonalToolStripMenuItem2.Click
        If VELTEVIK_Obra <> "" Then
            Dim MyForm As New FormBRemMovPersonal
            VELTEVIK_AccionActual = "Buscar"
            MyForm.ShowDialog()
        Else
            Dim MyForm As New FormBRemMovPersonal
            VELTEVIK_AccionActual = "Buscar"
            MyForm.ShowDialog()

        End If
    End Sub

    Private Sub IngresoDatosAFichaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IngresoDatosAFichaToolStripMenuItem.Click
        Dim MyForm As New FormBRemGrillas
        ' The action is written in lower case. Option Compare applies to each file, so whether it
        ' matches "Seleccionar" depends on the compare setting where the form reads it.
        VELTEVIK_AccionActual = "seleccionar"
        VELTEVIK_LlaveActual2 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual4 = "ValoresdelPersonal"
        VELTEVIK_LlaveActual5 = "ControUsuarios"
        VELTEVIK_LlaveActual6 = "UsoEnVaria"
        MyForm.ShowDialog()

    End Sub

    Private Sub ProcesoCálculoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcesoCálculoToolStripMenuItem1.Click
        Dim MyForm As New FormERemCalculo
        VELTEVIK_AccionActual = "Buscar"
        ' The payroll state is stored before the calculation form opens. Unlike the variables and
        ' constants entries, an empty state does not stop the form from opening.
        VELTEVIK_EstadoPeriodoRem = Estado_PeriodoR(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha))
        MyForm.ShowDialog()

    End Sub

    Private Sub EmisiónDeLiquidacionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmisiónDeLiquidacionesToolStripMenuItem.Click
        Dim MyForm As New FormERemEmiteFormPago
        VELTEVIK_AccionActual = "Buscar"
        MyForm.ShowDialog()
    End Sub

    Private Sub EmisiónDeEstadosDePagoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmisiónDeEstadosDePagoToolStripMenuItem.Click
        Dim MyForm As New FormERemListadoPago
        ' AddOwnedForm makes the menu the owner, so the listing stays above the menu and is
        ' minimized or closed with it.
        AddOwnedForm(MyForm)
        VELTEVIK_LlaveActual = 0

        MyForm.ShowDialog()
    End Sub

    Private Sub SubirAPreviredToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubirAPreviredToolStripMenuItem.Click
        Dim MyForm As New FormBRemObligadaPrevired
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        MyForm.ShowDialog()

    End Sub


    ''' <summary>
    ''' The contract variable and contract parameter screens both start from key 0 with a "Buscar"
    ''' action.
    ''' </summary>
    Private Sub VariableContratosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MyForm As New FormBRemVarContrato
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        MyForm.ShowDialog()

    End Sub

    Private Sub ParámetrosContratosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MyForm As New FormBRemParamContrato
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        MyForm.ShowDialog()
    End Sub

    Private Sub RecursosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecursosToolStripMenuItem.Click
        Exit Sub
    End Sub

    Private Sub VariablesObligadasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VariablesObligadasToolStripMenuItem.Click

        VELTEVIK_LlaveActual2 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)
        ' The same period check as the variables entry. The required-variables form is created
        ' only when a payroll period exists for the current year and month.
        If Estado_PeriodoR(VELTEVIK_LlaveActual2, VELTEVIK_LlaveActual3) = "" Then
            MsgBox("No existe Periodo de Remuneraciones.")
            Exit Sub
        End If
        Dim MyForm As New FormERemObligadas
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        MyForm.ShowDialog()

    End Sub

    Private Sub PeríodoRemuneracionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeríodoRemuneracionesToolStripMenuItem.Click
        Dim MyForm As New FormBPeriodoR
        VELTEVIK_AccionActual = "Seleccionar"
        ' FormBPeriodoR runs in read mode here: "NoDuplicar" in LlaveActual2 and "LECTURA" in
        ' LlaveActual3. The new-period entry passes "SiDuplicar" and an empty LlaveActual3
        ' instead.
        VELTEVIK_LlaveActual2 = "NoDuplicar"
        VELTEVIK_LlaveActual3 = "LECTURA"
        MyForm.ShowDialog()
    End Sub

    Private Sub CrearNuevoPeríodoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrearNuevoPeríodoToolStripMenuItem.Click
        Dim MyForm As New FormBPeriodoR
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual2 = "SiDuplicar"
        VELTEVIK_LlaveActual3 = ""
        MyForm.ShowDialog()

        ' The month-opening screen follows only after the period dialog closes. With a work site
        ' selected, the action is "Buscar" followed by a double-quote character and LlaveActual2
        ' is emptied. Without one, the action is plain "Buscar" and LlaveActual2 keeps
        ' "SiDuplicar".
        If VELTEVIK_Obra <> "" Then
            Dim MyForm2 As New FormERemAbrirMes
            VELTEVIK_AccionActual = "Buscar" & Chr(34)
            VELTEVIK_LlaveActual2 = ""
            MyForm2.ShowDialog()

        Else
            Dim MyForm2 As New FormERemAbrirMes
            VELTEVIK_AccionActual = "Buscar"
            MyForm2.ShowDialog()
        End If
    End Sub

    Private Sub EditarPeríodoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditarPeríodoToolStripMenuItem.Click
        ' The same two ways of opening the month screen as after creating a period, without the
        ' period selection dialog first.
        If VELTEVIK_Obra <> "" Then
            Dim MyForm2 As New FormERemAbrirMes
            VELTEVIK_AccionActual = "Buscar" & Chr(34)
            VELTEVIK_LlaveActual2 = ""
            MyForm2.ShowDialog()
        Else
            Dim MyForm2 As New FormERemAbrirMes
            VELTEVIK_AccionActual = "Buscar"
            MyForm2.ShowDialog()

        End If
    End Sub

    Private Sub CierreMesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CierreMesToolStripMenuItem1.Click
        ' No keys are reset here, so the period form receives whatever VELTEVIK_LlaveActual2 and
        ' VELTEVIK_LlaveActual3 last held.
        Dim MyForm As New FormBPeriodoR
        VELTEVIK_AccionActual = "Seleccionar"
        MyForm.ShowDialog()
    End Sub

    Private Sub ClasesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClasesToolStripMenuItem.Click
        ' LlaveActual2 is set before the form is constructed, so it already holds "Productos"
        ' while the constructor runs.
        VELTEVIK_LlaveActual2 = "Productos"
        Dim MyForm As New FormVIRecclasesEn
        VELTEVIK_AccionActual = "Buscar"
        MyForm.ShowDialog()

    End Sub

    Private Sub ParámetrosRecursosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametrosRecursosToolStripMenuItem.Click
        Dim MyForm As New FormVIPArametrosB
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        ' FormVIPArametrosB serves both parameter entries. "Recurso" here and "Proyecto" in the
        ' next handler select which set it edits.
        VELTEVIK_LlaveActual2 = "Recurso"
        MyForm.ShowDialog()
    End Sub

    Private Sub ParámetrosProyectosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametrosProyectosToolStripMenuItem.Click
        VELTEVIK_LlaveActual2 = "Proyecto"
        Dim MyForm As New FormVIPArametrosB
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        MyForm.ShowDialog()
    End Sub

    Private Sub RecursosToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecursosToolStripMenuItem3.Click
        Dim MyForm As New FormVIproductosB
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual6 = ""
        MyForm.ShowDialog()
    End Sub

    Private Sub ProyectoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProyectoToolStripMenuItem.Click
        Dim MyForm As New FormVIProyectoB
        ' The project screen opens with the action "Nuevo" and key 0, which is the same setup the
        ' calculation review uses.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        MyForm.ShowDialog()
    End Sub

    Private Sub RevisiónCalculoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RevisiónCalculoToolStripMenuItem.Click
        Dim MyForm As New FormERemRevision
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        MyForm.ShowDialog()

    End Sub

    Private Sub CotizacionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CotizacionesToolStripMenuItem.Click
        ' A project must be selected first. Otherwise a message is shown and no form is created.
        If VELTEVIK_Proyecto <> "" Then
            Dim MyForm As New FormVICotizacionB
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            ' "DesdeVI" in VELTEVIK_varstr2 tells the quotation screen which entry opened it. Key
            ' 0 and "Nuevo" match the other project screens.
            VELTEVIK_varstr2 = "DesdeVI"
            MyForm.ShowDialog()
        Else
            MsgBox("Debe seleccionar Proyecto.")
            Exit Sub
        End If
    End Sub

    Private Sub PromesasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If VELTEVIK_Proyecto <> "" Then
            Dim MyForm As New FormVIPromesaB
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            MyForm.ShowDialog()
        Else
            MsgBox("Debe seleccionar Proyecto.")
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' FormVIConfigFormatos is opened by three entries. LlaveActual2 holds "Reserva", "Promesa" or
    ''' "Cotizacion" to pick the format, with key 0 each time.
    ''' </summary>
    Private Sub ParámetrosReservaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametrosReservaToolStripMenuItem.Click
        Dim MyForm As New FormVIConfigFormatos
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Reserva"
        MyForm.ShowDialog()
    End Sub

    Private Sub ParámetrosPromesaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametrosPromesaToolStripMenuItem.Click
        Dim MyForm As New FormVIConfigFormatos
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Promesa"
        MyForm.ShowDialog()
    End Sub

    Private Sub ParámetrosCotizaciónToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametrosCotizaciónToolStripMenuItem.Click
        Dim MyForm As New FormVIConfigFormatos
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "Cotizacion"
        MyForm.ShowDialog()
    End Sub

    Private Sub ContratosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContratosToolStripMenuItem1.Click
        ' The contract configuration screen starts with key 0 and the "Buscar" action, as the
        ' other payroll setup screens do.
        Dim MyForm As New FormBRemConfigContratos
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        MyForm.ShowDialog()

    End Sub


End Class
