' Opens the targets of the main window's menu items and buttons as modal dialogs, and most entries
' follow one shape: an optional gate, then values written to shared VELTEVIK_* globals, then
' ShowDialog on a newly created form. The gates are a nonempty VELTEVIK_Proyecto, a nonempty
' VELTEVIK_Obra, a chosen accounting period, a client name or Valida_Usuario. When a gate fails, a
' MsgBox appears and nothing opens, except for Valida_Usuario, which skips silently. Because
' ShowDialog blocks, code after it runs only once the window closes, which is where the treasury
' and approvers entries clear or restore state. Option Compare Text makes every string = and <> in
' this file case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each entry sets VELTEVIK_* globals before calling ShowDialog, and the called window reads them.
    ''' ShowDialog is modal, so the values stay as set until the window closes. Most values stay set
    ''' afterwards too, because few entries clear them. The same global carries numbers in some
    ''' entries and strings in others: VELTEVIK_LlaveActual gets 0, 63 or "TratoCuadrilla". Each window
    ''' must read it in the form its entry supplies.
    ''' </summary>
    Private Sub LiquidacionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LiquidacionesToolStripMenuItem.Click
        ' The configuration window is built first, but nothing is shown until ShowDialog, so the
        ' globals set below are in place before the user sees it.
        Dim formi As New FormERemConfigLiquidacion
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual2 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)
        ' The year and month come from VELTEVIK_Fecha. A VELTEVIK_Fecha in March gives VELTEVIK_LlaveActual3 = 3.
        ' Both keys must be set before Estado_PeriodoR is called, since they are its arguments.
        VELTEVIK_EstadoPeriodoRem = Estado_PeriodoR(VELTEVIK_LlaveActual2, VELTEVIK_LlaveActual3)
        ' When the window opens, VELTEVIK_EstadoPeriodoRem holds the payroll period state for the
        ' year and month just derived. It is not reset after the window closes.
        formi.ShowDialog()

    End Sub
    ''' <summary>
    ''' This handler has no Handles clause, so nothing in this file connects it to an event. Unlike
    ''' EscriturasToolStripMenuItem1_Click it leaves the window's ButtonNuevo as the form itself
    ''' sets it.
    ''' </summary>
    Private Sub EscriturasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' In Visual Basic a Nothing string compares equal to "", so an unset VELTEVIK_Proyecto is
        ' refused the same way as an empty one.
        If VELTEVIK_Proyecto <> "" Then
            Dim formi As New FormVIEscrituraB
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            formi.ShowDialog()
        Else
            MsgBox("Debe seleccionar Proyecto.")
        End If
    End Sub
    Private Sub GeneradorDeInformesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeneradorDeInformesToolStripMenuItem.Click
        ' The report builder opens only when Valida_Usuario returns True for "O1" with level 1. On
        ' False the click does nothing and shows no message.
        If Valida_Usuario("O1", 1) Then
            ' Frm_Buscador gets company, client and connection through its constructor rather than
            ' through VELTEVIK_* globals, so it does not depend on what earlier entries left
            ' there.
            Dim formi As New Frm_Buscador(VELTEVIK_Empresa, VELTEVIK_Cliente, VELTEVIK_Coneccion)
            ' AddOwnedForm makes this main window the owner, so the search form stays above it and
            ' is minimized and closed together with it.
            Me.AddOwnedForm(formi)

            ' The form is shown through its own Desplegar method with "Recursos" as the argument,
            ' not through ShowDialog as in the other entries.
            formi.Desplegar("Recursos")
        End If
    End Sub
    Private Sub ParámetrosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametrosToolStripMenuItemEscritura.Click
        Dim formi As New FormVIConfigFormatos
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        ' FormVIConfigFormatos is shared with the payment contract entry. VELTEVIK_LlaveActual2 picks
        ' the format set: "Escritura" here, "EPago" there.
        VELTEVIK_LlaveActual2 = "Escritura"
        formi.ShowDialog()
    End Sub
    ''' <summary>
    ''' The project check is the same as in the other project entries. VELTEVIK_LlaveActual = 0
    ''' together with "Nuevo" is what the follow-up window receives.
    ''' </summary>
    Private Sub SeguimientoProductosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeguimientoProductosToolStripMenuItem.Click
        If VELTEVIK_Proyecto <> "" Then
            Dim formi As New FormVISeguimientoB
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            formi.ShowDialog()
        Else
            MsgBox("Debe seleccionar Proyecto.")
        End If
    End Sub

    ''' <summary>
    ''' Only VELTEVIK_AccionActual is set here. VELTEVIK_LlaveActual keeps whatever the previous
    ''' entry left in it, which can be a number or a string.
    ''' </summary>
    Private Sub ClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientesToolStripMenuItem.Click
        If VELTEVIK_Proyecto <> "" Then
            VELTEVIK_AccionActual = "Nuevo"
            Dim formi As New FormVIAdminB
            formi.ShowDialog()
        Else
            MsgBox("Debe seleccionar Proyecto.")
        End If
    End Sub

    Private Sub ActividadesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActividadesToolStripMenuItem.Click
        ' The form is created before the project check, so it is constructed even when the message
        ' is shown instead and the window never opens.
        Dim formi As New FormVISeguimientoBAct
        If VELTEVIK_Proyecto <> "" Then
            VELTEVIK_AccionActual = "Editar"
            formi.ShowDialog()
        Else
            MsgBox("Debe seleccionar Proyecto.")
        End If
    End Sub

    Private Sub ReservasToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReservasToolStripMenuItem1.Click
        If VELTEVIK_Proyecto <> "" Then
            Dim formi As New FormVIReservaB
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            ' ButtonNuevo is disabled on the new instance after construction and before
            ' ShowDialog, so the list opens with its new button off. This works only because the
            ' button is accessible from outside that form.
            formi.ButtonNuevo.Enabled = False
            formi.ShowDialog()
        Else
            MsgBox("Debe seleccionar Proyecto.")
        End If
    End Sub
    Private Sub PromesasToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PromesasToolStripMenuItem1.Click
        If VELTEVIK_Proyecto <> "" Then
            Dim formi As New FormVIPromesaB
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            ' The promise list is opened the same way as the reservation list: key 0, "Nuevo" and
            ' its new button turned off.
            formi.ButtonNuevo.Enabled = False
            formi.ShowDialog()
        Else
            MsgBox("Debe seleccionar Proyecto.")
        End If

    End Sub
    Private Sub EscriturasToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EscriturasToolStripMenuItem1.Click
        If VELTEVIK_Proyecto <> "" Then
            Dim formi As New FormVIEscrituraB
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual = 0
            ' This handled escrituras entry differs from EscriturasToolStripMenuItem_Click only in
            ' disabling ButtonNuevo.
            formi.ButtonNuevo.Enabled = False
            formi.ShowDialog()
        Else
            MsgBox("Debe seleccionar Proyecto.")
        End If

    End Sub
    Private Sub EstadosIniciosDePartidaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstadosIniciosDePartidaToolStripMenuItem.Click
        ' Only the action is set. The starting-state viewer gets no key from this entry.
        Dim formi As New FormBInicioPartidaVerEstado
        VELTEVIK_AccionActual = "Buscar"
        formi.ShowDialog()
    End Sub
    Private Sub AgendaClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgendaClientesToolStripMenuItem.Click
        ' The agenda form is also created ahead of the project check, as in the activities entry.
        Dim formi As New FormVIAdminSeguimientoB
        If VELTEVIK_Proyecto <> "" Then
            VELTEVIK_AccionActual = "Buscar"
            formi.ShowDialog()
        Else
            MsgBox("Debe seleccionar Proyecto.")
        End If
    End Sub
    Private Sub TesoreríaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TesoreríaToolStripMenuItem.Click
        If VELTEVIK_Proyecto <> "" Then
            VELTEVIK_LlaveActual = 0
            VELTEVIK_LlaveActual2 = 0
            VELTEVIK_LlaveActual3 = 0
            ' The sale's name, RUT, id and number that another Venta Inmob. screen left are cleared, so the
            ' list opens with no filter of theirs and its Nuevo presets no sale.
            VELTEVIK_LlaveActual5 = ""
            VELTEVIK_LlaveActual6 = ""
            VELTEVIK_LlaveActual8 = ""
            VELTEVIK_LlaveActual9 = ""
            ' The treasury form is created only after the keys are reset, inside the project
            ' branch.
            Dim formi As New FormVITesoreriaB1
            formi.ShowDialog()
            ' VELTEVIK_LlaveActual is cleared again after the treasury window closes, so the key it
            ' chose does not reach the next window opened from the menu.
            VELTEVIK_LlaveActual = 0
        Else
            MsgBox("Debe seleccionar Proyecto.")
        End If

    End Sub
    Private Sub TCCuadrillaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCCuadrillaToolStripMenuItem.Click
        ' No global is written here, so any VELTEVIK_* values left by earlier entries stay as they
        ' were when this window opens.
        Dim formi As New FormETratoCuadrilla
        formi.ShowDialog()
    End Sub

    Private Sub TCtratoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCtratoToolStripMenuItem.Click
        Dim formi As New FormBTrato
        VELTEVIK_AccionActual = "Buscar"
        ' The trato list gets a string key, while FormBGlosas and others get numbers in the same
        ' VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual = "TratoCuadrilla"
        formi.ShowDialog()
    End Sub

    Private Sub AFPToolStripMenuItem2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AFPToolStripMenuItem2.Click
        Dim formi As New FormBAFP
        VELTEVIK_AccionActual = "Buscar"
        ' VELTEVIK_LlaveActual6 is cleared because the payroll reports entry leaves "UsoEnInfor" in it.
        ' Without this, that value would reach the AFP window.
        VELTEVIK_LlaveActual6 = ""
        formi.ShowDialog()
    End Sub

    Private Sub NóminasToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NóminasToolStripMenuItem.Click
        Dim formi As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        ' FormBGlosas is opened from this entry and from the Unidad entry. The only difference
        ' between the two is the number put in VELTEVIK_LlaveActual, 63 here and 51 there.
        VELTEVIK_LlaveActual = 63
        formi.ShowDialog()
    End Sub

    Private Sub IsapresToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IsapresToolStripMenuItem1.Click
        Dim formi As New FormBIsapre
        VELTEVIK_AccionActual = "Buscar"
        ' VELTEVIK_LlaveActual6 is cleared for the same reason as in the AFP entry.
        VELTEVIK_LlaveActual6 = ""
        formi.ShowDialog()
    End Sub
    Private Sub ConfiguraContratoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraContratoToolStripMenuItem.Click
        ' The contract-format entry opens the same window as the escrituras parameters entry, with
        ' "EPago" instead of "Escritura" in VELTEVIK_LlaveActual2.
        Dim formi As New FormVIConfigFormatos
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "EPago"
        formi.ShowDialog()
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim formi As New FormBGlosasRut
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 3   'Tipo GLosar  rut
        formi.ShowDialog()
    End Sub
    Private Sub ParámetrosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParámetrosToolStripMenuItem1.Click
        ' Key 0 and "Buscar" are set before the centralization parameters window opens.
        ' VELTEVIK_LlaveActual2 and the later slots are left untouched.
        Dim formi As New FormERemCentralizaPara
        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        formi.ShowDialog()

    End Sub
    Private Sub CentralizaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CentralizaToolStripMenuItem.Click
        ' Only the action is set for the centralization window, so keys from earlier entries
        ' remain.
        Dim formi As New FormERemCentralizar
        VELTEVIK_AccionActual = "Buscar"
        formi.ShowDialog()
    End Sub

    Private Sub CentralizarACostoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CentralizarACostoToolStripMenuItem.Click
        ' The cost centralization list also gets only "Buscar".
        Dim formi As New FormBRemCentralizaCosto
        VELTEVIK_AccionActual = "Buscar"
        formi.ShowDialog()
    End Sub


    ''' <summary>
    ''' VELTEVIK_Obra is saved before the dialog and put back after it closes, so whatever the document
    ''' window leaves in VELTEVIK_Obra is dropped and the menu keeps its own selection. LblObra is then
    ''' redrawn from the restored value.
    ''' </summary>
    Private Sub ButtonAprobadores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAprobadores.Click
        Dim formi As New FormADocumentosTodos
        Dim obra As String
        obra = VELTEVIK_Obra
        VELTEVIK_AccionActual = "Buscar"
        formi.ShowDialog()
        VELTEVIK_Obra = obra
        LblObra.Text = VELTEVIK_Obra
    End Sub
    Private Sub DescuentoSueldosBaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescuentoSueldosBaseToolStripMenuItem.Click
        ' The base-salary discount window receives only "Buscar".
        Dim formi As New FormEtratoCuadrillaSBase
        VELTEVIK_AccionActual = "Buscar"
        formi.ShowDialog()
    End Sub
    Private Sub CalendarioLabroralToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalendarioLabroralToolStripMenuItem.Click
        ' The work calendar window receives only "Buscar".
        Dim formi As New FormEParidades
        VELTEVIK_AccionActual = "Buscar"
        formi.ShowDialog()
    End Sub
    Private Sub NotasVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotasVentaToolStripMenuItem.Click

        ' Sales entries check VELTEVIK_Obra, the cost center, instead of VELTEVIK_Proyecto. VELTEVIK_NombreCR
        ' must not be Nothing here, or .Trim throws while building the message.
        If VELTEVIK_Obra <> "" Then
            Dim formi As New FormVNotaVentaB
            ' VELTEVIK_LlaveActual is emptied and VELTEVIK_LlaveActual9 is set to "Ventas" so the sales-note
            ' window starts without a key left over from an earlier entry.
            VELTEVIK_LlaveActual = ""
            VELTEVIK_LlaveActual9 = "Ventas"
            VELTEVIK_AccionActual = "Editar"
            formi.ShowDialog()
        Else
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
        End If
    End Sub
    Private Sub VentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VentaToolStripMenuItem.Click
        If VELTEVIK_Obra <> "" Then
            ' The sales document list gets 0 in VELTEVIK_LlaveActual2 and "" in
            ' VELTEVIK_LlaveActual3, so adjacent slots carry a number and a string in one entry.
            Dim formi As New FormVentaDocB
            VELTEVIK_AccionActual = "Buscar"
            ' Both keys are reset before ShowDialog so that values left by the payroll or
            ' remuneration entries, which use these slots for year and month, do not reach this
            ' list.
            VELTEVIK_LlaveActual2 = 0
            VELTEVIK_LlaveActual3 = ""
            formi.ShowDialog()
        Else
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
        End If
    End Sub
    Private Sub ProductosToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductosToolStripMenuItem2.Click
        Dim formi As New FormVRecursosB
        VELTEVIK_AccionActual = "Buscar"
        ' VELTEVIK_LlaveActual6 is cleared for the same reason as in the AFP entry, so
        ' "UsoEnInfor" from payroll reports does not reach the products list.
        VELTEVIK_LlaveActual6 = ""
        formi.ShowDialog()
    End Sub
    Private Sub ClaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClaseToolStripMenuItem.Click
        ' The product class window receives only "Buscar".
        Dim formi As New FormVRecursosClaseE
        VELTEVIK_AccionActual = "Buscar"
        formi.ShowDialog()
    End Sub
    Private Sub UnidadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnidadToolStripMenuItem.Click
        Dim formi As New FormBGlosas
        VELTEVIK_AccionActual = "Buscar"
        ' The number 51 picks the list FormBGlosas shows in this entry, while the payroll entry
        ' passes 63 to the same window.
        VELTEVIK_LlaveActual = 51 ' unidad de producto
        formi.ShowDialog()
    End Sub
    Private Sub InformesToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformesToolStripMenuItem11.Click
        Dim formi As New FormBRemGrillas
        VELTEVIK_AccionActual = "Seleccionar"
        ' The payroll reports grid gets the current year and month plus three string flags in
        ' VELTEVIK_LlaveActual4, VELTEVIK_LlaveActual5 and VELTEVIK_LlaveActual6. VELTEVIK_LlaveActual6 then stays
        ' "UsoEnInfor" until another entry changes it.
        VELTEVIK_LlaveActual2 = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual3 = Month(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual4 = "VerInformes"
        VELTEVIK_LlaveActual5 = "ControUsuarios"
        VELTEVIK_LlaveActual6 = "UsoEnInfor"
        formi.ShowDialog()
    End Sub
    Private Sub AnalisisPrevisionalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalisisPrevisionalToolStripMenuItem.Click
        ' The pension analysis report receives only "Seleccionar" and no year or month.
        Dim formi As New FormEremInformePrev
        VELTEVIK_AccionActual = "Seleccionar"
        formi.ShowDialog()
    End Sub
    Private Sub CalendarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalendarioToolStripMenuItem.Click
        ' The room calendar uses the same cost-center gate as the other sales entries.
        ' VELTEVIK_NombreCR supplies the word used in the refusal message.
        If VELTEVIK_Obra <> "" Then
            Dim formi As New FormVhabitacionCalend
            VELTEVIK_AccionActual = "Seleccionar"
            formi.ShowDialog()
        Else
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
        End If
    End Sub

    ''' <summary>
    ''' The body is empty, so a click on this item does nothing.
    ''' </summary>
    Private Sub LibrosAuxiliaresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LibrosAuxiliaresToolStripMenuItem.Click

    End Sub
    ''' <summary>
    ''' This handler has no Handles clause and an empty body.
    ''' </summary>
    Private Sub SubirFormatoImpresiónToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub FiniquitoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiniquitoToolStripMenuItem.Click
        ' The contract configuration window is created first, but it is shown only after the
        ' database lookup below has filled VELTEVIK_LlaveActual2.
        Dim formi As New FormERemConfigContratos
        VELTEVIK_AccionActual = "Editar"
        ' This string is both the mode the window reads and the @uso value of the query, so the
        ' two must stay the same.
        VELTEVIK_LlaveActual = "FiniquitoDesdeSistema"
        Dim cmdd As SqlCommand
        Dim Rd As SqlDataReader
        Dim ds As DataSet = New DataSet

        ' The shared connection Conn is opened before the command is bound to it, and it is closed
        ' with Cierra_Coneccion once the reader is done.
        Abre_Coneccion(False)
        cmdd = New SqlCommand()
        ' String.Format with no arguments returns the text unchanged. Cliente, empresa and uso are
        ' passed as SQL parameters rather than joined into the text.
        cmdd.CommandText = String.Format("select id from remcontratouso where cliente=@cliente  and empresa =@empresa and uso =@uso")
        ' If(x, "") turns a Nothing global into "", so each parameter always gets a value.
        cmdd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        cmdd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))
        cmdd.Parameters.AddWithValue("@uso", If(VELTEVIK_LlaveActual, ""))
        cmdd.Connection = Conn
        ' Only the first row is read. If several rows match the three filters, the id of whichever
        ' comes first is used and the rest are ignored.
        Rd = cmdd.ExecuteReader
        If Rd.Read Then
            ' No row and a DBNull id both leave VELTEVIK_LlaveActual2 at 0. IIf evaluates both
            ' branches, so Rd.Item("id") is read in either case. That works only because the
            ' column exists in the select.
            VELTEVIK_LlaveActual2 = IIf(System.DBNull.Value.Equals(Rd.Item("id")) = True, 0, Rd.Item("id"))
        Else
            VELTEVIK_LlaveActual2 = 0
        End If
        ' The reader is closed before the connection, since an open reader keeps its connection
        ' busy.
        Rd.Close()
        Cierra_Coneccion()
        ' The window opens with VELTEVIK_LlaveActual = "FiniquitoDesdeSistema" and
        ' VELTEVIK_LlaveActual2 holding the found id or 0.
        formi.ShowDialog()
    End Sub

    Private Sub DeclaracionesYCertificadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeclaracionesYCertificadosToolStripMenuItem.Click
        ' The certificates window is opened with no globals set.
        Dim formi As New FormInfContCertificados
        formi.ShowDialog()
    End Sub

    ''' <summary>
    ''' The body is empty, so a click on this item does nothing.
    ''' </summary>
    Private Sub ProveedoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProveedoresToolStripMenuItem.Click

    End Sub

    Private Sub SaldoBancosXCRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaldoBancosXCRToolStripMenuItem.Click
        ' The bank balance report is opened with no globals set.
        Dim formi As New FormInfContCResultado
        formi.ShowDialog()
    End Sub

    Private Sub ConsumosPorUbicacionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsumosPorUbicacionToolStripMenuItem.Click
        ' The consumption report is opened with no globals set.
        Dim formi As New FormGObraConsumos
        formi.ShowDialog()
    End Sub

    Private Sub PorFacturarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PorFacturarToolStripMenuItem.Click
        If VELTEVIK_Obra <> "" Then
            Dim formi As New FormVentaNVporFacturar
            ' The mode reaches the window through its xdesde member, not through a global. This
            ' entry passes "porcobrar", and the PorFacturarToolStripMenuItem1 entry passes
            ' "porfacturar" to the same form.
            formi.xdesde = "porcobrar"
            formi.ShowDialog()
        Else
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
        End If
    End Sub
    Private Sub PorFacturarToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PorFacturarToolStripMenuItem1.Click
        If VELTEVIK_Obra <> "" Then
            Dim formi As New FormVentaNVporFacturar
            ' The second entry differs from the one above only in the "porfacturar" value it
            ' passes.
            formi.xdesde = "porfacturar"
            formi.ShowDialog()
        Else
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
        End If
    End Sub
    Private Sub ProductosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductosToolStripMenuItem1.Click
        Dim formi As New FormVIproductosB
        ' "BuscarVer" is an action value distinct from "Buscar". The products window gets no key
        ' from this entry.
        VELTEVIK_AccionActual = "BuscarVer"
        formi.ShowDialog()
    End Sub

    Private Sub ProyectoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProyectoToolStripMenuItem1.Click
        Dim formi As New FormVIProyectoB
        VELTEVIK_AccionActual = "BuscarVer"
        ' The project list gets "BuscarVer" and key 0.
        VELTEVIK_LlaveActual = 0
        formi.ShowDialog()
    End Sub

    Private Sub ReasignacionCResultadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReasignacionCResultadosToolStripMenuItem.Click
        Dim formi As New FormBContTraspasaCResultado
        VELTEVIK_AccionActual = "BuscarVer"
        ' Here the year goes in VELTEVIK_LlaveActual and the month in VELTEVIK_LlaveActual2. That is one
        ' slot lower than the payroll entries, which use VELTEVIK_LlaveActual2 and VELTEVIK_LlaveActual3.
        VELTEVIK_LlaveActual = Year(VELTEVIK_Fecha)
        VELTEVIK_LlaveActual2 = Month(VELTEVIK_Fecha)
        formi.ShowDialog()
    End Sub

    Private Sub InformesToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformesToolStripMenuItem12.Click
        ' The machinery report is opened with no globals set.
        Dim formi As New FormInfMaquinaria
        formi.ShowDialog()
    End Sub

    Private Sub ButtonMantenedorPartidas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMantenedorPartidas.Click
        Dim formi As New FormBPartidasMantenedor
        VELTEVIK_AccionActual = "Buscar"
        ' The line-items maintainer gets an empty string key, not 0.
        VELTEVIK_LlaveActual = ""
        formi.ShowDialog()
    End Sub

    Private Sub IngresoPrefichaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IngresoPrefichaToolStripMenuItem.Click
        Dim formi As New FormBRemPreFicha
        VELTEVIK_AccionActual = "Buscar"
        ' The two lock flags go in VELTEVIK_LlaveActual and VELTEVIK_LlaveActual4, and the slots between
        ' them are emptied.
        VELTEVIK_LlaveActual = "Bloquea_Mes"
        VELTEVIK_LlaveActual2 = ""
        VELTEVIK_LlaveActual3 = ""
        VELTEVIK_LlaveActual4 = "Bloquea_CentroResultado"
        formi.ShowDialog()
    End Sub

    Private Sub NóminaDePagoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NóminaDePagoToolStripMenuItem.Click
        Dim formi As New FormERemListadoPago
        ' The payment list is made an owned form before ShowDialog, so the main window is its
        ' owner while it is open.
        Me.AddOwnedForm(formi)
        VELTEVIK_LlaveActual = 1 'GL.IDGLOSAR_REMPERIODOTIPO
        formi.ShowDialog()
    End Sub

    Private Sub CalendarioDePagosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalendarioDePagosToolStripMenuItem.Click
        Dim formi As New FormECalendarioP
        ' The payment calendar gets the same key 1 as the payment list above.
        VELTEVIK_LlaveActual = 1 'GL.IDGLOSAR_REMPERIODOTIPO
        formi.ShowDialog()
    End Sub

    Private Sub ImpresiónDeFoliosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresiónDeFoliosToolStripMenuItem.Click
        ' The folio printing window is opened with no globals set.
        Dim formi As New FormInfContFolios
        formi.ShowDialog()
    End Sub

    Private Sub AceptacionYRechazoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AceptacionYRechazoToolStripMenuItem.Click
        Dim formi As New FormBDTEContDoc
        ' The electronic-document windows in this group each receive VELTEVIK_LlaveActual = 1 and
        ' no action value.
        VELTEVIK_LlaveActual = 1
        formi.ShowDialog()
    End Sub

    Private Sub AdministracionDeFoliosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdministracionDeFoliosToolStripMenuItem.Click
        Dim formi As New FormEDteFolios
        VELTEVIK_LlaveActual = 1
        formi.ShowDialog()
    End Sub

    Private Sub ParametrosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametrosToolStripMenuItem.Click
        Dim formi As New FormDTEOpciones
        VELTEVIK_LlaveActual = 1
        formi.ShowDialog()
    End Sub

    Private Sub VentaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VentaToolStripMenuItem1.Click
        ' An empty or Nothing VELTEVIK_EstadoPeriodo means no accounting period is chosen. Electronic
        ' sales documents are not opened without one.
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Debe escoger un Periodo Contable")
        Else
            Dim formi As New FormDTEVentaDocB
            VELTEVIK_AccionActual = "Editar"
            ' VELTEVIK_EmisionDTETipoGuia is set to 1 before the electronic sales list opens, in
            ' addition to "Editar".
            VELTEVIK_EmisionDTETipoGuia = 1
            formi.ShowDialog()
        End If
    End Sub

    Private Sub NóminaDePagosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NóminaDePagosToolStripMenuItem1.Click
        ' The payment report is opened with no globals set.
        Dim formi As New FormInfContPagos
        formi.ShowDialog()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Process.Start hands the link's data string to the shell, which opens it with its default
        ' handler. LinkData must not be Nothing, or ToString throws.
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString)
    End Sub

    Private Sub SeguimientoToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeguimientoToolStripMenuItem.Click
        ' This overwrites the shared VELTEVIK_Proyecto and nothing here restores it. After this entry,
        ' every VELTEVIK_Proyecto <> "" check in this menu passes with "Torverex".
        VELTEVIK_Proyecto = "Torverex"
        Dim formi As New FormVentaSeguimientoB
        ' The tracking window gets "Nuevo" and key 0 after the project value above is written.
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual = 0
        formi.ShowDialog()
    End Sub

    Private Sub AgendaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgendaToolStripMenuItem.Click
        ' The agenda opens only when a cost center is chosen. Otherwise the message names it
        ' through VELTEVIK_NombreCR.
        If VELTEVIK_Obra <> "" Then
            Dim formi As New FormVentaSeguimientoBAct
            VELTEVIK_AccionActual = "Editar"
            formi.ShowDialog()
        Else
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
        End If

    End Sub

    Private Sub EstadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstadosToolStripMenuItem.Click
        ' The same FormVentaGlosas serves three entries. Only the number in VELTEVIK_LlaveActual
        ' chooses which gloss list it edits.
        VELTEVIK_LlaveActual = 3  ' GL.IDGLOSAR_VIP_EstadoActividad
        Dim formi As New FormVentaGlosas
        VELTEVIK_AccionActual = "Nuevo"
        formi.ShowDialog()
    End Sub

    Private Sub MediosInformaciónToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MediosInformaciónToolStripMenuItem.Click
        ' Key 1 selects the information-media list of FormVentaGlosas.
        VELTEVIK_LlaveActual = 1   'GL.IDGLOSAR_VIP_MedioInformacion
        Dim formi As New FormVentaGlosas
        VELTEVIK_AccionActual = "Nuevo"
        formi.ShowDialog()
    End Sub

    Private Sub OtrasGlosasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtrasGlosasToolStripMenuItem.Click
        ' Key 2 selects the other-glosses list.
        VELTEVIK_LlaveActual = 2  'GL.IDGLOSAR_VIP_OtraGlosa 
        Dim formi As New FormVentaGlosas
        ' Only this gloss entry clears VELTEVIK_varstr1 before opening the window.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Nuevo"
        formi.ShowDialog()
    End Sub

    Private Sub EnviarMailMasivoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnviarMailMasivoToolStripMenuItem.Click
        If VELTEVIK_Obra <> "" Then
            ' The mass e-mail window gets "Buscar" and no key.
            Dim formi As New FormSeguimientoEmailB
            VELTEVIK_AccionActual = "Buscar"
            formi.ShowDialog()
        Else
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
        End If
    End Sub

    Private Sub ListadoActividadesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoActividadesToolStripMenuItem.Click
        If VELTEVIK_Obra <> "" Then
            ' The activities listing gets "Editar" and no key.
            Dim formi As New FormVentaSeguimientoLisAct1
            VELTEVIK_AccionActual = "Editar"
            formi.ShowDialog()
        Else
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
        End If
    End Sub

    Private Sub CotizacionToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CotizacionToolStripMenuItem1.Click
        ' Option Compare Text makes this comparison case-insensitive, so "torverex" or "TORVEREX" also
        ' match.
        If VELTEVIK_Cliente = "Torverex" Then
            ' This sets Enabled on the My.Forms default instance, not on the new formi created
            ' below. Reading My.Forms.formventacotizacionpriririxb creates that default instance if
            ' none exists yet.
            My.Forms.formventacotizacionpriririxb.Enabled = True
            If VELTEVIK_Proyecto <> "" Then
                Dim formi As New formventacotizacionpriririxb
                VELTEVIK_AccionActual = "Nuevo"
                ' The quotation window gets the string key "VentaTorverex" and 0 in
                ' VELTEVIK_LlaveActual2.
                VELTEVIK_LlaveActual = "VentaTorverex"
                VELTEVIK_LlaveActual2 = 0
                formi.ShowDialog()
            Else
                MsgBox("Debe seleccionar Proyecto.")
            End If
        Else
            ' When the client does not match, no new form is created. The default instance is
            ' disabled, and the message is shown instead.
            My.Forms.formventacotizacionpriririxb.Enabled = False
            MsgBox("Opción no Habilitada.")
        End If
    End Sub

    Private Sub LibrosDTEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LibrosDTEToolStripMenuItem.Click
        ' The electronic books list receives only "Buscar".
        Dim formi As New FormDTELibrosB
        VELTEVIK_AccionActual = "Buscar"
        formi.ShowDialog()
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause and an empty body.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The Button2 search window receives only "Buscar".
        Dim formi As New FormGanBuscar
        VELTEVIK_AccionActual = "Buscar"
        formi.ShowDialog()
    End Sub

    Private Sub BusquedaXRutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BusquedaXRutToolStripMenuItem.Click
        ' The RUT search window is opened with no globals set.
        Dim formi As New FormRemFichaBRut
        formi.ShowDialog()
    End Sub

    Private Sub CentralizaciónACostoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CentralizacionACostoToolStripMenuItem.Click
        Dim formi As New FormBRemReparteCosto
        VELTEVIK_AccionActual = "Buscar"
        ' The cost distribution window gets "Sueldos" in VELTEVIK_LlaveActual2 and no reset of
        ' VELTEVIK_LlaveActual.
        VELTEVIK_LlaveActual2 = "Sueldos"
        formi.ShowDialog()
    End Sub


End Class
