' Handles FormMenuPpal's menu items for sales, billing, electronic documents (DTE), glossaries,
' purchasing and reports, along with its Dispose and a query for pending notices. Most handlers
' write mode and key strings into the shared VELTEVIK_ globals, or into a field of the new form,
' and then open that form with ShowDialog, which blocks until it closes. Because the globals are
' shared, each handler must set every value its form relies on, and values that are not reset
' carry over to later screens. Some handlers first check a precondition, such as a chosen
' accounting period or a selected cost center. Option Compare Text makes every string comparison
' in this file case-insensitive.
Option Compare Text

Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.Office.Interop
Imports Infragistics.Excel
Imports Infragistics.Win
Imports System.Threading
Imports System.Math
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Constructor.ModuloConstructor
Imports Newtonsoft.Json

Partial Public Class FormMenuPpal
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is released only on an explicit Dispose (disposing True), not
        ' during finalization. The base Form is disposed in either case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Runs the stored procedure TORVEREX_InicioNovedades_Buscar for the current client and
    ''' company, then decides whether the notices panel stays active. With rows, their count goes
    ''' into FlagNov; with none, PanelNovedades is hidden and TimerNovedades is slowed. Errors are
    ''' shown in a message box rather than raised to the caller.
    ''' </summary>
    Private Sub BuscarNovedades()
        Try
            Dim TablaNov As New DataTable
            Dim Habil As SqlDataAdapter
            ' Opens the support connection into the shared Conn, which the command uses. Conn must
            ' then be closed by Cierra_Coneccion on both the success path and the error path.
            Call Abre_Coneccion_Soporte()
            Dim CMD As New SqlCommand
            With CMD
                .Connection = Conn
                .CommandType = CommandType.StoredProcedure
                .CommandText = "TORVEREX_InicioNovedades_Buscar"
                ' Each parameter is set to VarChar after AddWithValue, so its type is not inferred
                ' from the .NET type of the value.
                .Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente).SqlDbType = SqlDbType.VarChar
                .Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa).SqlDbType = SqlDbType.VarChar
            End With
            Habil = New SqlDataAdapter(CMD)
            ' The results go into TablaNoved, and its row count drives the branch below.
            Habil.Fill(TablaNoved)
            If TablaNoved.Rows.Count <> 0 Then
                ' For example, three pending notices give FlagNov = 3.
                FlagNov = TablaNoved.Rows.Count
            Else
                PanelNovedades.Visible = False
                ' Interval is in milliseconds, so 1000000 makes the timer fire roughly every 16.7
                ' minutes.
                TimerNovedades.Interval = 1000000
            End If
            Call Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            ' The close is repeated here because an exception skips the close at the end of the
            ' Try block.
            Call Cierra_Coneccion()
        End Try
    End Sub

    Private Sub FacturarGuíasElectronicasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturarGuíasElectronicasToolStripMenuItem.Click
        Dim f As FormBFacturaDoc
        f = New FormBFacturaDoc
        ' desde = "DTE" is set on the instance before ShowDialog.
        ' ImportarGuíasParaFacturarToolStripMenuItem_Click opens the same form without setting it,
        ' and that field is the only difference between the two items.
        f.desde = "DTE"
        f.ShowDialog()

    End Sub

    Private Sub FacturacionAnticipadaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturacionAnticipadaToolStripMenuItem.Click
        Dim f As FormBFactAnticipada
        f = New FormBFactAnticipada
        f.ShowDialog()
    End Sub

    Private Sub EmisiónDTEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmisiónDTEToolStripMenuItem.Click
        ' The DTE issuing screens need an accounting period already chosen. If
        ' VELTEVIK_EstadoPeriodo is empty, the handler stops before the form is even created.
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Debe escoger un Periodo Contable")
            Exit Sub
        End If

        Dim f As FormDTEVentaDocB
        f = New FormDTEVentaDocB

        ' The form is constructed before these globals are assigned, so only code that runs once
        ' the dialog is shown, such as its Load event, sees the new values.
        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual2 = "VentasEmpresa"
        ' EmisionDTETipoGuia is the only value that differs among the four DTE handlers in this
        ' file. It is 1 here and in EmisiónDTEEmpresaToolStripMenuItem_Click, and 2 in
        ' EmisiónDTEEmpresaToolStripMenuItem1_Click and
        ' EmisiónDTEGuíasDeDespachoEmpresaToolStripMenuItem_Click.
        VELTEVIK_EmisionDTETipoGuia = 1
        f.ShowDialog()

    End Sub

    Private Sub EmisiónDTEEmpresaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmisiónDTEEmpresaToolStripMenuItem1.Click
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Debe escoger un Periodo Contable")
            Exit Sub
        End If

        Dim f As FormDTEVentaDocB
        f = New FormDTEVentaDocB

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual2 = "VentasEmpresa"
        ' Value 2 matches the dispatch-guide handler; everything else matches the handler above.
        VELTEVIK_EmisionDTETipoGuia = 2
        f.ShowDialog()
    End Sub

    Private Sub TratamientoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TratamientoToolStripMenuItem.Click
        Dim f As FormBGlosas
        f = New FormBGlosas

        ' VELTEVIK_varstr1 is cleared so a value left by an earlier screen is not carried into this
        ' one. These glossary handlers differ only in VELTEVIK_LlaveActual.
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 69
        VELTEVIK_AccionActual = "Seleccionar"

        f.ShowDialog()
    End Sub

    Private Sub EspesorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EspesorToolStripMenuItem.Click
        Dim f As FormBGlosas
        f = New FormBGlosas

        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 70
        VELTEVIK_AccionActual = "Seleccionar"

        f.ShowDialog()
    End Sub

    Private Sub ArmadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArmadoToolStripMenuItem.Click
        Dim f As FormBGlosas
        f = New FormBGlosas

        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 71
        VELTEVIK_AccionActual = "Seleccionar"

        f.ShowDialog()
    End Sub

    Private Sub ColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorToolStripMenuItem.Click
        Dim f As FormBGlosas
        f = New FormBGlosas

        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 72
        VELTEVIK_AccionActual = "Seleccionar"

        f.ShowDialog()
    End Sub

    Private Sub TipoSeñalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoSeñalToolStripMenuItem.Click
        Dim f As FormBGlosas
        f = New FormBGlosas

        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 73
        VELTEVIK_AccionActual = "Seleccionar"

        f.ShowDialog()
    End Sub

    Private Sub CategoríaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CategoríaToolStripMenuItem.Click
        Dim f As FormBGlosas
        f = New FormBGlosas

        VELTEVIK_varstr1 = ""
        ' The glossary keys run from 67 to 73 across the seven FormBGlosas items, and each item
        ' has its own value.
        VELTEVIK_LlaveActual = 67
        VELTEVIK_AccionActual = "Seleccionar"

        f.ShowDialog()
    End Sub

    Private Sub TipoCotizacionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipoCotizacionToolStripMenuItem.Click
        Dim f As FormBGlosas
        f = New FormBGlosas

        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 68
        VELTEVIK_AccionActual = "Seleccionar"

        f.ShowDialog()
    End Sub

    Private Sub CondicionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CondicionesToolStripMenuItem.Click
        Dim f As FormVCotizacionECond
        f = New FormVCotizacionECond

        ' Only the action is set here, so VELTEVIK_LlaveActual keeps whatever an earlier handler
        ' left in it.
        VELTEVIK_AccionActual = "Buscar"
        f.ShowDialog()
    End Sub

    Private Sub CotizacionToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CotizacionToolStripMenuItem2.Click
        Dim f As FormVCotizacionB

        f = New FormVCotizacionB
        VELTEVIK_AccionActual = "Buscar"
        ' The key is cleared with an empty string here, while other handlers in this file store
        ' numbers in the same global, so it holds both kinds of value.
        VELTEVIK_LlaveActual = ""

        f.ShowDialog()

    End Sub

    Private Sub RToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RToolStripMenuItem.Click
        Dim f As FormBRetenciones
        f = New FormBRetenciones

        VELTEVIK_AccionActual = "Buscar"
        ' Setting the key to 0 keeps a number left by a glossary or salesperson handler from
        ' reaching this form.
        VELTEVIK_LlaveActual = 0

        f.ShowDialog()
    End Sub

    Private Sub ConfiguraContratoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraContratoToolStripMenuItem1.Click
        Dim f As FormVIConfigFormatos
        f = New FormVIConfigFormatos

        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        ' LlaveActual2 is the only difference between this handler and
        ' CotizacionToolStripMenuItem_Click, which passes "CotizaTorverex" with the same action
        ' and key.
        VELTEVIK_LlaveActual2 = "Maquinaria"

        f.ShowDialog()
    End Sub

    Private Sub DocumentosPorCobrarEmpresaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocumentosPorCobrarEmpresaToolStripMenuItem.Click
        ' Screens that work on a cost center are only opened once VELTEVIK_Obra is set. Otherwise the
        ' user is told what to select, using the label in VELTEVIK_NombreCR.
        If VELTEVIK_Obra <> "" Then
            Dim f As FormVentaNVporFacturar
            f = New FormVentaNVporFacturar
            ' xdesde is a field on this form instance, not a global, so it affects only this
            ' dialog. The notes-to-invoice handler opens the same form with "porfacturarEmpresa"
            ' instead.
            f.xdesde = "porcobrarEmpresa"
            f.ShowDialog()
        Else
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
        End If
    End Sub

    ''' <summary>
    ''' The DTE handlers only read VELTEVIK_EstadoPeriodo, but this one recomputes it from
    ''' VELTEVIK_Fecha and overwrites the shared value.
    ''' </summary>
    Private Sub PagoMasivoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' A VELTEVIK_Fecha in year Y and month 3 gives varnum1 = Y and varnum2 = 3, and
        ' Estado_Periodo receives both as integers.
        VELTEVIK_varnum1 = DateAndTime.Year(VELTEVIK_Fecha)
        VELTEVIK_varnum2 = DateAndTime.Month(VELTEVIK_Fecha)
        VELTEVIK_EstadoPeriodo = Estado_Periodo(CInt(VELTEVIK_varnum1), CInt(VELTEVIK_varnum2))

        ' An empty status from Estado_Periodo means the period was not found, and the user is told
        ' to create it.
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Periodo No encontrado. Debe crearlo")
            Exit Sub
        End If

        ' The lower-case "seleccionar" equals "Seleccionar" only under Option Compare Text, as in
        ' this file. Code in other files that tests this value may compare it case-sensitively.
        VELTEVIK_AccionActual = "seleccionar"
        VELTEVIK_LlaveActual2 = "PagoMasivo"

        ' FormBContMov is passed to OpenSubForm instead of being opened with ShowDialog like the
        ' other screens here.
        OpenSubForm(FormBContMov)

    End Sub

    Private Sub NotasVentaEmpresaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotasVentaEmpresaToolStripMenuItem.Click
        If VELTEVIK_Obra <> "" Then
            Dim f As FormVNotaVentaB
            f = New FormVNotaVentaB
            ' This handler passes its mode string in VELTEVIK_LlaveActual9 rather than
            ' LlaveActual2.
            VELTEVIK_LlaveActual9 = "NotaVentaEmpresa"
            VELTEVIK_AccionActual = "Buscar"
            f.ShowDialog()
        Else
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
        End If

    End Sub

    Private Sub SeguimientoEmpresaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeguimientoEmpresaToolStripMenuItem.Click
        If VELTEVIK_Obra <> "" Then
            ' VELTEVIK_Proyecto is set here and never reset after the dialog closes, so later screens
            ' see "Torverex" too.
            VELTEVIK_Proyecto = "Torverex"
            Dim f As FormVentaSeguimientoB
            f = New FormVentaSeguimientoB
            VELTEVIK_AccionActual = "Nuevo"
            VELTEVIK_LlaveActual2 = "SeguimientoEmpresa"
            ' The action "Nuevo", key 0 and mode "SeguimientoEmpresa" are all set after the form
            ' is constructed.
            VELTEVIK_LlaveActual = 0
            f.ShowDialog()
        Else
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
        End If
    End Sub

    Private Sub EmisiónDTEEmpresaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmisiónDTEEmpresaToolStripMenuItem.Click
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Debe escoger un Periodo Contable")
            Exit Sub
        End If

        Dim f As FormDTEVentaDocB
        f = New FormDTEVentaDocB

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual2 = "VentasEmpresa"
        VELTEVIK_EmisionDTETipoGuia = 1
        f.ShowDialog()

    End Sub

    Private Sub VendedorSeguimientoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VendedorSeguimientoToolStripMenuItem.Click
        ' VELTEVIK_LlaveActual is set before the form is constructed, unlike in the other
        ' handlers, so even the form's constructor sees the value 3.
        VELTEVIK_LlaveActual = 3
        Dim f As FormVentaGlosas
        f = New FormVentaGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual2 = "Vendedor"

        f.ShowDialog()

    End Sub

    Private Sub NotasDeVentaPorFacturarEmpresaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotasDeVentaPorFacturarEmpresaToolStripMenuItem.Click
        If VELTEVIK_Obra <> "" Then
            Dim f As FormVentaNVporFacturar
            f = New FormVentaNVporFacturar
            f.xdesde = "porfacturarEmpresa"
            f.ShowDialog()
        Else
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
        End If

    End Sub

    ''' <summary>
    ''' Repeats VendedorSeguimientoToolStripMenuItem_Click exactly, so both menu items open
    ''' FormVentaGlosas in the same mode.
    ''' </summary>
    Private Sub VentasToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VentasToolStripMenuItem2.Click
        VELTEVIK_LlaveActual = 3
        Dim f As FormVentaGlosas
        f = New FormVentaGlosas
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Nuevo"
        VELTEVIK_LlaveActual2 = "Vendedor"

        f.ShowDialog()
    End Sub

    Private Sub CotizacionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CotizacionToolStripMenuItem.Click
        Dim f As FormVIConfigFormatos
        f = New FormVIConfigFormatos

        VELTEVIK_AccionActual = "Buscar"
        VELTEVIK_LlaveActual = 0
        VELTEVIK_LlaveActual2 = "CotizaTorverex"

        f.ShowDialog()
    End Sub

    Private Sub VentasDTEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VentasDTEToolStripMenuItem.Click
        Dim f As FormInfVentasGuias
        f = New FormInfVentasGuias

        f.ShowDialog()

    End Sub

    Private Sub FacturasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacturasToolStripMenuItem.Click
        Dim f As FormInfTiposFacturas
        f = New FormInfTiposFacturas
        f.ShowDialog()
    End Sub

    Private Sub ResporteGestionNvToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResporteGestionNvToolStripMenuItem.Click
        ' Clears the key before opening, so a number left by an earlier handler does not reach the
        ' management report.
        If VELTEVIK_Obra <> "" Then
            Dim f As FormBGestionNV
            f = New FormBGestionNV
            VELTEVIK_LlaveActual = ""
            f.ShowDialog()
        Else
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
        End If
    End Sub

    Private Sub DescargaDeRemuneracionesNotaVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescargaDeRemuneracionesNotaVentaToolStripMenuItem.Click
        Dim f As FormRemDescargaRemNV
        f = New FormRemDescargaRemNV
        f.ShowDialog()
    End Sub

    Private Sub EmisiónDTEGuíasDeDespachoEmpresaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmisiónDTEGuíasDeDespachoEmpresaToolStripMenuItem.Click
        If VELTEVIK_EstadoPeriodo = "" Then
            MsgBox("Debe escoger un Periodo Contable")
            Exit Sub
        End If

        Dim f As FormDTEVentaDocB
        f = New FormDTEVentaDocB

        VELTEVIK_AccionActual = "Editar"
        VELTEVIK_LlaveActual2 = "VentasEmpresa"
        VELTEVIK_EmisionDTETipoGuia = 2
        f.ShowDialog()

    End Sub

    Private Sub PlanDeCuentasFavoritasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlanDeCuentasFavoritasToolStripMenuItem.Click
        Dim f As FormECtasFavoritas
        f = New FormECtasFavoritas
        f.ShowDialog()
    End Sub

    Private Sub ConfiguraciónDeReportesContableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguraciónDeReportesContableToolStripMenuItem.Click
        Dim f As FormEPlanCtaIFRS
        f = New FormEPlanCtaIFRS
        f.ShowDialog()
    End Sub

    Private Sub BusquedaOCRecursoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BusquedaOCRecursoToolStripMenuItem.Click
        Dim f As FormBuscadorUniversal
        f = New FormBuscadorUniversal
        ' ztipo = "OC" is passed on the instance, and there is no cost-center check here, unlike
        ' the company purchase-order search below.
        f.ztipo = "OC"
        f.ShowDialog()
    End Sub

    Private Sub BùsquedaOCEmpresaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BùsquedaOCEmpresaToolStripMenuItem.Click
        If VELTEVIK_Obra <> "" Then
            Dim f As FormBCompraOC
            f = New FormBCompraOC
            ' The key is cleared and the action set to "Buscar" before the dialog opens, as in the
            ' other search screens in this file.
            VELTEVIK_LlaveActual = ""
            ' "OCE" is kept in the shared VELTEVIK_VariableOC and is not reset after the dialog closes.
            VELTEVIK_VariableOC = "OCE"
            VELTEVIK_AccionActual = "Buscar"
            f.ShowDialog()
        Else
            MsgBox("Debe Seleccionar " & VELTEVIK_NombreCR.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Opens the same form as FacturarGuíasElectronicasToolStripMenuItem_Click, but leaves desde at
    ''' whatever value FormBFacturaDoc starts with.
    ''' </summary>
    Private Sub ImportarGuíasParaFacturarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportarGuiasParaFacturarToolStripMenuItem.Click
        Dim f As FormBFacturaDoc
        f = New FormBFacturaDoc
        f.ShowDialog()
    End Sub

    Private Sub RegistroBoletaDeGarantíaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistroBoletaDeGarantíaToolStripMenuItem.Click
        ' The remaining registry and report items open their forms with no precondition and
        ' without touching the shared globals.
        Dim f As FormBBoletaGarantia
        f = New FormBBoletaGarantia
        f.ShowDialog()

    End Sub

    Private Sub ResumenDeComprasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResumenDeComprasToolStripMenuItem.Click
        Dim f As FormInfComprasResumen
        f = New FormInfComprasResumen
        f.ShowDialog()

    End Sub

    Private Sub InformeINEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformeINEToolStripMenuItem.Click
        Dim f As FormEInformeINE
        f = New FormEInformeINE
        f.ShowDialog()

    End Sub

    Private Sub PlameRemuneracionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlameRemuneracionesToolStripMenuItem.Click
        Dim f As FormInfPlame
        f = New FormInfPlame
        f.ShowDialog()
    End Sub

End Class
