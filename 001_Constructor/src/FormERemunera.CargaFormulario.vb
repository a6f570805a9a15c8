' Runs the remuneration entry form's lifecycle: Load copies the shared VELTEVIK_ values into
' module state, resets every field through Inicia_campos, fills them with Llena_Campos and then
' picks the mode with Activa_Campos. Activated reloads the detail and Llss grids each time the
' form gains focus, and FormClosing calls ClearMemory. Activa_Campos is the one place that sets
' which panels and buttons respond, mixing the mode with permission checks from Valida_Usuario.
' Option Compare Text makes the string tests here case-insensitive.
Option Compare Text

Partial Public Class FormERemunera
    Inherits System.Windows.Forms.Form

#Region "Código generado por el Diseñador de Windows Forms "

#End Region 

    ''' <summary>
    ''' Activated fires each time the form regains focus, not only on first display, so both grids
    ''' are refilled every time.
    ''' </summary>
    Private Sub FormERemunera_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Llena_Detalle()
        Llena_Llss()
    End Sub
    Private Sub FormERemunera_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub
    ''' <summary>
    ''' Reads the VELTEVIK_ globals, so the caller must set the action, key and origin before showing the
    ''' form.
    ''' </summary>
    Private Sub FormERemunera_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdRemun.Text = VELTEVIK_LlaveActual
        MOD_desde = VELTEVIK_LlaveActual2
        KeyBuscar = 0
        KeyBuscar1 = 0
        WModif_Detalle = True
        Inicia_campos()
        Llena_Campos()
        ' Val yields 0 for blank or non-numeric text, so an empty key opens in creation mode and
        ' any nonzero key opens in view mode.
        If Val(TxtIdRemun.Text) <> 0 Then
            Activa_Campos(3)
        Else
            Activa_Campos(1)
        End If
    End Sub
    Private Sub Inicia_campos()
        TxtNroDocObra.Text = 0
        TxtObra.Text = VELTEVIK_Obra
        DTPFecha.Value = VELTEVIK_Fecha
        TxtDescripcion.Text = ""
        TxtEstadoDoc.Text = aEstadoDoc(0)
        TxtEstadoAprobado.Text = aEstadoAprobado(0)

        TxtIdLibroCabeza.Text = 0
        TxtSumaProy.Text = 0
        TxtSumaReal.Text = 0

        TxtMontoLlssProy.Text = 0
        TxtMontoLlssReal.Text = 0

        TxtTotalProy.Text = 0
        TxtTotalReal.Text = 0

        TxtMoneda.Text = ""
        ' Both rates start at 1 so they hold a neutral value before calcularcambio runs.
        TxtCambio.Text = 1
        TxtCambioAMonedaEmp.Text = 1


        ' The configured default currency replaces the blank set above, and it must be in place
        ' before calcularcambio is called.
        TxtMoneda.Text = Lee_Opciones("TipoMonedaPredet")
        calcularcambio()

        ' Each grid allows only one whole row to be selected at a time.
        DGVRecursos.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVRecursos.MultiSelect = False
        DGVLlss.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVLlss.MultiSelect = False

        LabelObra.Text = VELTEVIK_NombreCR.Trim
    End Sub
    ''' <summary>
    ''' n is 1 for new, 2 for edit and 3 for view; any other value leaves the panels and buttons as
    ''' they were and only updates ButtonAprobado.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)
        If n = 1 Then ' NUEVO
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = False
            PanelRecursos.Enabled = False
            PanelLlss.Enabled = False

            ButtonGrabar.Enabled = True
            ButtonNuevo.Enabled = False
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = False
            ButtonImprimir.Enabled = False

            ButtonNotas.Enabled = False
            ButtonAdjuntos.Enabled = False
            ButtonEnviar.Enabled = False

            ButtomImportar2.Enabled = False
            botonimportar.Enabled = False


            LblAccion.Text = "Creando..."
        ElseIf n = 2 Then ' EDITAR
            PanelCabeza.Enabled = True
            PanelTotales.Enabled = True
            PanelRecursos.Enabled = True
            PanelLlss.Enabled = True

            ButtonGrabar.Enabled = True
            ' Each button follows Valida_Usuario for "F29" with its own level argument: 2 for
            ' Nuevo, 3 for Editar and Enviar, 4 for Eliminar.
            ButtonNuevo.Enabled = Valida_Usuario("F29", 2)
            ButtonEditar.Enabled = False
            ButtonEliminar.Enabled = Valida_Usuario("F29", 4)
            ButtonImprimir.Enabled = True

            ButtomImportar2.Enabled = True
            botonimportar.Enabled = True
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = True

            LblAccion.Text = "Editando..."
        ElseIf n = 3 Then ' visualizacion
            PanelCabeza.Enabled = False
            PanelTotales.Enabled = False
            ' Because of Option Compare Text, an action of "NUEVO" or "nuevo" also keeps the
            ' resources panel enabled in view mode.
            PanelRecursos.Enabled = IIf(MOD_AccionActual = "Nuevo", True, False)
            PanelLlss.Enabled = False

            ButtonGrabar.Enabled = False
            ButtonNuevo.Enabled = Valida_Usuario("F29", 2)
            ButtonEditar.Enabled = Valida_Usuario("F29", 3)
            ButtonEliminar.Enabled = Valida_Usuario("F29", 4)
            ButtonImprimir.Enabled = True

            ButtomImportar2.Enabled = False
            botonimportar.Enabled = False
            ButtonNotas.Enabled = True
            ButtonAdjuntos.Enabled = True
            ButtonEnviar.Enabled = Valida_Usuario("F29", 3)

            LblAccion.Text = "Vista"
        End If

        ' This check runs for every mode, so approval is offered only when the state differs from
        ' the first entry of aEstadoAprobado.
        If TxtEstadoAprobado.Text = aEstadoAprobado(0) Then
            ButtonAprobado.Enabled = False
        Else
            ButtonAprobado.Enabled = True
        End If

    End Sub


End Class
